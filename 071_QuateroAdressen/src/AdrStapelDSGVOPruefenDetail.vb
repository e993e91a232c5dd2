' Shows a form that lists customers in a number range with per-category record counts, proposes
' for each whether it is to be deleted, cleaned or kept, and lets the user adjust and apply that
' choice. When the form is shown, a background worker runs a stored procedure, computes the
' Löschen and Bereinigen flags from the counts, and binds the result to the grid. Row colours and
' which checkboxes stay editable follow the same count rules. Label clicks filter the grid by
' proposed action, and a right-click menu sets or clears all checks. Applying and exporting both
' first rebuild the collection of checked grid rows, which then goes either to a cleanup provider
' loaded at run time or into a CSV file.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF

Public Class AdrStapelDSGVOPruefenDetail
    Inherits EvrovanForm

    ''' <summary>
    ''' Checked rows converted to objects. FillCol clears and refills it; the cleanup call and the
    ''' CSV export read it.
    ''' </summary>
    Private _DSGVOObjCol As New Collection(Of DSGVOObj)
    Private Filtered As Boolean = False
    ''' <summary>
    ''' One wait window shared by the load worker and the backup worker; each worker's completion
    ''' handler closes it.
    ''' </summary>
    Private objWarteBox As New EvrovanWarteFenster
    ''' <summary>
    ''' Runs the backup stored procedure off the UI thread.
    ''' </summary>
    Dim objBW As New BackgroundWorker
    ''' <summary>
    ''' Runs the customer overview query off the UI thread when the form is first shown.
    ''' </summary>
    Dim objDSGVOBW As New BackgroundWorker
    Private blnContinue As Boolean = True

    ''' <summary>
    ''' Customer number range passed to the stored procedure. A KundeBis of 0 means no upper limit
    ''' (see GetKundenUebersicht).
    ''' </summary>
    Dim KundeVon As Integer = 0
    Dim KundeBis As Integer = 0

    ''' <summary>
    ''' Copy of the rows as loaded. The label filters select from it, so they group rows by the
    ''' flags computed at load time.
    ''' </summary>
    Dim DtKundenÜbersicht As New DataTable
    ''' <summary>
    ''' Table filled by the query. It is bound to the grid in the 'all' view, so grid edits made in
    ''' that view land here.
    ''' </summary>
    Dim DtKundenÜbersichtBs As New DataTable
    ''' <summary>
    ''' Binding between the grid and whichever table is currently shown.
    ''' </summary>
    Friend BSDaten As New BindingSource


    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Runs on Shown. Handlers are removed before being added so that showing the form again does
    ''' not attach them a second time.
    ''' </summary>
    Private Sub Init() Handles MyBase.Shown
        RemoveHandler objDSGVOBW.DoWork, AddressOf DSGVOBW_DoWork
        RemoveHandler objDSGVOBW.RunWorkerCompleted, AddressOf DSGVOBW_WorkCompleted
        AddHandler objDSGVOBW.DoWork, AddressOf DSGVOBW_DoWork
        AddHandler objDSGVOBW.RunWorkerCompleted, AddressOf DSGVOBW_WorkCompleted

        If objDSGVOBW.IsBusy Then objDSGVOBW.CancelAsync()
        objDSGVOBW.RunWorkerAsync()
        ' The wait window opens after the worker has started; the completion handler closes it
        ' again.
        objWarteBox.Start(EvrovanWarteFensterAnimationen.Warte, "Daten aufbereiten...")

    End Sub
    Private Sub DSGVOBW_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Try
            ' Runs on a worker thread, so it only fills the table. Binding to controls is left to
            ' the completion handler, which runs on the UI thread.
            DtKundenÜbersichtBs = GetKundenUebersicht(DtKundenÜbersichtBs)
        Catch ex As Exception
            ' An exception thrown here is caught by the BackgroundWorker and passed to
            ' RunWorkerCompleted in e.Error, not raised on the worker thread.
            Throw New Exception("Datenbank-Fehler: " & ex.Message)
        End Try
        Threading.Thread.Sleep(5000)

    End Sub
    Private Sub DSGVOBW_WorkCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        If objWarteBox IsNot Nothing Then objWarteBox.Close()

        ' With no rows, the form closes and tells the user there is nothing to process. Otherwise
        ' the grid is bound and set up.
        If DtKundenÜbersichtBs.Rows.Count > 0 Then
            ' Clearing the data source first makes the BindingSource rebind, and the grid
            ' regenerates its columns from the new table.
            BSDaten.DataSource = Nothing
            BSDaten.DataSource = DtKundenÜbersichtBs
            ' The copy keeps the rows and flags as loaded, for the label filters in
            ' AdressenSelektieren.
            DtKundenÜbersicht = DtKundenÜbersichtBs.Copy
            grdAuswahl.DataSource = BSDaten


            ' Clears any filter the grid filter helper has applied, so the full result is shown.
            Quatero.Controls.evrovanDataGridFilterFeld.RemoveFilter(grdAuswahl)

            ' Sets checkbox formats first, then headers on the generated columns. Last, the
            ' read-only setup leaves only Löschen and Bereinigen editable.
            SetColumnFormat(grdAuswahl)
            SetColumnHeader(grdAuswahl)
            SetColumnsReadOnly(grdAuswahl)

            ' Apply and export are only enabled when the grid has rows.
            lblSaetze.Text = CStr(grdAuswahl.RowCount) & " Sätze"
            If grdAuswahl.RowCount > 0 Then
                btnAnwenden.Enabled = True
            Else
                btnAnwenden.Enabled = False
            End If
            If grdAuswahl.RowCount > 0 Then
                btnExcelExport.Enabled = True
            Else
                btnExcelExport.Enabled = False
            End If
        Else
            Me.Close()
            MsgBox("Keine Datensätze vorhanden.")
        End If
    End Sub

    ''' <summary>
    ''' Asks for three confirmations and optionally makes a backup. It then hands the checked rows
    ''' to a cleanup provider created at run time and closes the form.
    ''' </summary>
    Private Sub btnAnwenden_Click(sender As Object, e As EventArgs) Handles btnAnwenden.Click

        Dim Bereinigen As String = "Quatero.Adressen.DSGVO, Version=1.0.0.0, Culture=neutral, PublicKeyToken=a2ba397bfcf2c370"
        Dim Pfad As String = "C:\quatero.net\DLLs\Quatero.Adressen.DSGVO.dll"
        Dim Classname As String = "Quatero.Adressen.DSGVO.DSGVOLoeschProvider"
        ' The provider is created by assembly, path and class name. TryCast yields Nothing if the
        ' instance does not implement IDSGVOBereinigenStarter; in that case the click does
        ' nothing.
        Dim classloader As New ClassLoader(Bereinigen, Pfad, Classname)
        Dim DSGVOStarter As IDSGVOBereinigenStarter = TryCast(classloader.GetInctance(), IDSGVOBereinigenStarter)

        If DSGVOStarter IsNot Nothing Then
            ' Three Yes/No dialogs in sequence: a warning that deletion cannot be undone, a check
            ' that a current backup exists, and a final confirmation. Any No leaves without
            ' changes.
            If EvrovanMsgBox.Show("ACHTUNG - Sie haben sich für das Löschen von Daten entschieden. Dieser Vorgang kann nicht rückgängig gemacht werden.", EvrovanMsgBoxStyle.ButtonYesNo, "JA -Daten LÖSCHEN", "NEIN - Abbrechen", "Daten löschen") = EvrovanMsgBoxResult.EvrovanYes Then
                If EvrovanMsgBox.Show("Bitte erstellen Sie vor diesem Vorgang eine aktuelle Datensicherung. Sollten Sie keine aktuelle Sicherung haben, jetzt abbrechen", EvrovanMsgBoxStyle.ButtonYesNo,
                               "JA - Sicherung vorhanden", "NEIN - Abbrechen", "Datensicherung") = EvrovanMsgBoxResult.EvrovanYes Then
                    If EvrovanMsgBox.Show("Soll(en) diese(r) Kunde(n) endgültig gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo,
                                   "JA - die Daten löschen", "NEIN - Abbrechen", "Datensicherung") <> EvrovanMsgBoxResult.EvrovanYes Then
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            ' Logged as critical only after all three confirmations.
            ProgLog.Anlegen(ProgLog.EvrovanModul.Allgemein, "Stapelbereinigen - Sicherheitsabfragen wurden bestätigt", ProgLog.Wichtigkeit.kritisch)


            'Sicherung
            '*****************************************************************************************
            'All is well, soll noch eine Datensicherung getätigt werden?
            '******************************************************************************************
            If EvrovanMsgBox.Show("Soll vor dem Bereinigen eine Sicherung erstellt werden?", EvrovanMsgBoxStyle.PictureInformation) = EvrovanMsgBoxResult.EvrovanYes Then
                ' Starts the backup worker and shows the backup wait window.
                Backup_Erstellen()
                ProgLog.Anlegen(ProgLog.EvrovanModul.Allgemein, "DSGVO-Bereinigen", ProgLog.Wichtigkeit.sehr_kritisch)
            End If
            ' Rebuilds the collection from the grid's checked rows, so only rows visible in the
            ' active label view are passed on.
            FillCol()

            DSGVOStarter.DSGVOBereinigen(_DSGVOObjCol)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs the backup stored procedure on objBW while the backup wait window is shown.
    ''' </summary>
    Public Sub Backup_Erstellen()
        AddHandler objBW.DoWork, AddressOf BW_DoWork
        AddHandler objBW.RunWorkerCompleted, AddressOf BW_WorkComplete

        If objBW.IsBusy Then objBW.CancelAsync()
        objBW.RunWorkerAsync()
        objWarteBox.Start(EvrovanWarteFensterAnimationen.Backup, "Erstelle Backup...")

    End Sub
    Private Sub BW_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Try
            ' The command comes from the address connection helper. The 600-second timeout gives
            ' the backup that long before the client gives up.
            Dim SqlCmd As SqlClient.SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()

            SqlCmd.CommandType = CommandType.StoredProcedure
            SqlCmd.CommandText = "sqlUtil_Backup"
            SqlCmd.CommandTimeout = 600

            SqlCmd.ExecuteNonQuery()

            blnContinue = False
        Catch ex As Exception
            ' On failure, the exception text is shown and a critical log entry records that no
            ' backup was made.
            MsgBox(ex.ToString())
            Quatero.Basis.ProgLog.Anlegen(Quatero.Basis.ProgLog.EvrovanModul.Allgemein, "FEHLER - Backup wurde NICHT erzeugt - Adressen bereinigen", Quatero.Basis.ProgLog.Wichtigkeit.kritisch)
        End Try
        Threading.Thread.Sleep(1000)
    End Sub
    ''' <summary>
    ''' Closes the wait window, writes a log entry and announces that the backup has ended.
    ''' </summary>
    Private Sub BW_WorkComplete(sender As Object, e As RunWorkerCompletedEventArgs)
        If objWarteBox IsNot Nothing Then objWarteBox.Close()
        Quatero.Basis.ProgLog.Anlegen(Quatero.Basis.ProgLog.EvrovanModul.Allgemein, "Backup wurde erzeugt - Adressen bereinigen")
        MsgBox("Datensicherung beendet")
    End Sub

    ''' <summary>
    ''' Clicks on a label or its rectangle switch the grid between four views: rows proposed for
    ''' deletion, rows proposed for cleaning, rows proposed for neither, and all rows.
    ''' </summary>
    Private Sub AdressenSelektieren(sender As Object, e As EventArgs) Handles lblAdresseLoeschen.MouseClick, lblAdresseLoeschenRect.MouseClick, lblAdresseBereinigen.MouseClick,
        lblAdresseBereinigenRect.MouseClick, lblAdresse.MouseClick, lblAdresseRect.MouseClick, lblAdresseAlle.MouseClick, lblAdresseAlleRect.MouseClick
        Dim objSender As Label = CType(sender, Label)
        Dim Temp As DataTable
        ' Clone copies only the schema. An empty selection therefore still shows the columns with
        ' zero rows, not a table without columns.
        Temp = DtKundenÜbersichtBs.Clone
        If objSender.Name = "lblAdresseLoeschenRect" Or objSender.Name = "lblAdresseBereinigenRect" Or objSender.Name = "lblAdresseRect" _
            Or objSender.Name = "lblAdresseLoeschen" Or objSender.Name = "lblAdresseBereinigen" Or objSender.Name = "lblAdresse" Then
            Dim DR As DataRow()
            If objSender.Name = "lblAdresseLoeschenRect" Or objSender.Name = "lblAdresseLoeschen" Then
                ' Select uses DataTable expression syntax on the flag columns. For example, a row
                ' with Löschen true and Bereinigen false appears only in the deletion view.
                DR = DtKundenÜbersicht.Select("Löschen = true")
            ElseIf objSender.Name = "lblAdresseBereinigenRect" Or objSender.Name = "lblAdresseBereinigen" Then
                DR = DtKundenÜbersicht.Select("Bereinigen = true")
            ElseIf objSender.Name = "lblAdresseRect" Or objSender.Name = "lblAdresse" Then
                DR = DtKundenÜbersicht.Select("Löschen = false AND Bereinigen = false")
            Else
                DR = DtKundenÜbersicht.Select()
            End If
            If DR.Length > 0 Then
                ' CopyToDataTable builds new rows, so checkbox changes made in a filtered view go
                ' to this temporary table, not to DtKundenÜbersichtBs.
                Temp = DR.CopyToDataTable
            End If
            BSDaten.DataSource = Nothing
            BSDaten.DataSource = Temp
            grdAuswahl.DataSource = BSDaten
            Quatero.Controls.evrovanDataGridFilterFeld.RemoveFilter(grdAuswahl)
            lblSaetze.Text = CStr(Temp.Rows.Count) & " Sätze"
        Else
            ' The 'all' labels rebind the working table, including the edits made while it was
            ' shown.
            BSDaten.DataSource = Nothing
            BSDaten.DataSource = DtKundenÜbersichtBs
            grdAuswahl.DataSource = BSDaten
            Quatero.Controls.evrovanDataGridFilterFeld.RemoveFilter(grdAuswahl)
            lblSaetze.Text = CStr(DtKundenÜbersichtBs.Rows.Count) & " Sätze"
        End If
        If grdAuswahl.RowCount > 0 Then
            btnAnwenden.Enabled = True
        Else
            btnAnwenden.Enabled = False
        End If
        If grdAuswahl.RowCount > 0 Then
            btnExcelExport.Enabled = True
        Else
            btnExcelExport.Enabled = False
        End If
        ' Rebinding regenerates the columns, so the read-only setup and headers are applied again.
        SetColumnsReadOnly(grdAuswahl)
        SetColumnHeader(grdAuswahl)
    End Sub
    ''' <summary>
    ''' Writes the checked rows to a semicolon-separated file in a DSGVO subfolder of the data path,
    ''' then opens that folder in Explorer.
    ''' </summary>
    Private Sub btnExcelExport_Click(sender As Object, e As EventArgs) Handles btnExcelExport.Click
        Dim sFilePath As String = App.ProgPfad.DatenPfad & "DSGVO\"
        ' The file name carries the current date in the culture's short date format, so every
        ' export on the same day targets the same file.
        Dim sFileFullPath As String = App.ProgPfad.DatenPfad & "DSGVO\Bereinigen_" & Date.Now.ToShortDateString & ".csv"
        If Not FileIO.FileSystem.DirectoryExists(sFilePath) Then
            Try
                FileIO.FileSystem.CreateDirectory(sFilePath)
            Catch er As Exception
                MsgBox("Das Verzeichnis kann nicht erstellt werden. Möglicherweise besitzen Sie nicht ausreichend Berechtigungen hierfür.")
                Return
            End Try
        End If
        ' An existing file of that name is deleted first. If it is locked, the export stops with a
        ' message.
        If FileIO.FileSystem.FileExists(sFileFullPath) Then
            Try
                FileIO.FileSystem.DeleteFile(sFileFullPath)
            Catch er As Exception
                MsgBox("Die Datei kann nicht gelöscht werden. Eventuell wird diese von einem anderen Programm gesperrt.")
                Return
            End Try
        End If
        Dim csv As StreamWriter = Nothing
        Try
            ' Encoding.UTF8 writes a byte order mark, so readers can detect UTF-8 for the umlauts.
            csv = New StreamWriter(sFileFullPath, False, Encoding.UTF8)
            ' Header row. Its column order must match the value order built in sZeile below.
            Dim sCols As String = "Verarbeitung:;Nummer:;Gruppe:;Name1:;Name2:;Strasse:;Ort;Regie innerhalb:;Regie außerhalb:;Kasse innerhalb:;Kasse außerhalb:;" _
            & "Bestellungen innerhalb:;Bestellungen außerhalb:;Projekte innerhalb:;Projekte außerhalb;" _
            & "Debitoren innerhalb:;Debitoren außerhalb:;Kreditoren innerhalb:;Kreditoren außerhalb:;" _
            & "Kostenüberwachung:;Geparkte Aufträge innerhalb:;Geparkte Aufträge außerhalb:;Termine innerhalb:;Termine außerhalb:;Preisspiegel:;Kundendienstanlage:"
            csv.Write(sCols & vbCrLf)
            ' Only rows with Löschen or Bereinigen checked are exported, because FillCol skips all
            ' others.
            FillCol()
            For Each obj As DSGVOObj In _DSGVOObjCol
                Dim sZeile As String
                ' Löschen takes precedence when both flags are set.
                If obj.Loeschen Then
                    sZeile = "Löschen;"
                ElseIf obj.Bereinigen Then
                    sZeile = "Bereinigen;"
                Else
                    sZeile = "Nichts;"
                End If
                ' The last column turns the Kundendienstanlage flag into 'Vorh.' or 'n. Vorh.'.
                sZeile += obj.Nummer & ";" & obj.Gruppe & ";" & obj.Name1 & ";" & obj.Name2 & ";" & obj.Strasse & ";" & obj.Ort & ";" _
                    & obj.anzRegieIn & ";" & obj.anzRegieOut & ";" & obj.anzKasseIn & ";" & obj.anzKasseOut & ";" _
                    & obj.anzBestellungenIn & ";" & obj.anzBestellungenOut & ";" & obj.anzProjektIn & ";" & obj.anzProjektOut & ";" _
                    & obj.anzDebIn & ";" & obj.anzDebOut & ";" & obj.anzKredIn & ";" & obj.AnzKredOut & ";" _
                    & obj.anzKost & ";" & obj.anzAaIn & ";" & obj.anzAaOut & ";" & obj.anzTermIn & ";" & obj.anzTermOut & ";" _
                    & obj.anzPreis & ";" & IIf(obj.vorKund, "Vorh.", "n. Vorh.")
                csv.Write(sZeile & vbCrLf)
            Next
            ' The writer is closed before Explorer opens the folder, so the file is complete on
            ' disk.
            csv.Close()
            Process.Start("explorer.exe", sFilePath)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Left-click toggling that keeps Löschen and Bereinigen mutually exclusive. Header clicks
    ''' (RowIndex &lt; 0) and other mouse buttons are ignored, and read-only cells do not change,
    ''' such as both checkboxes on red rows.
    ''' </summary>
    Private Sub grdAuswahl_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdAuswahl.CellMouseClick
        If e.RowIndex < 0 Or e.Button <> System.Windows.Forms.MouseButtons.Left Then Return
        Dim Row As DataGridViewRow = grdAuswahl.Rows(e.RowIndex)

        If Not Row.Cells(e.ColumnIndex).ReadOnly Then
            ' A checked Boolean cell is simply unchecked. Only unchecked cells fall through to the
            ' branches below.
            If Row.Cells(e.ColumnIndex).ValueType Is GetType(Boolean) AndAlso Row.Cells(e.ColumnIndex).Value = True Then
                Row.Cells(e.ColumnIndex).Value = False
            ElseIf Row.Cells(e.ColumnIndex).OwningColumn.Name = "Löschen" AndAlso Row.Cells("Bereinigen").Value = False Then
                Row.Cells(e.ColumnIndex).Value = True
            ElseIf Row.Cells(e.ColumnIndex).OwningColumn.Name = "Löschen" AndAlso Row.Cells("Bereinigen").Value = True Then
                Row.Cells("Löschen").Value = True
                Row.Cells("Bereinigen").Value = False
            ElseIf Row.Cells(e.ColumnIndex).OwningColumn.Name = "Bereinigen" AndAlso Row.Cells("Löschen").Value = False Then
                Row.Cells("Bereinigen").Value = True
            ElseIf Row.Cells(e.ColumnIndex).OwningColumn.Name = "Bereinigen" AndAlso Row.Cells("Löschen").Value = True Then
                Row.Cells("Bereinigen").Value = True
                Row.Cells("Löschen").Value = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' A right-click on a data row selects that row and opens the bulk-check menu.
    ''' </summary>
    Private Sub grdAuswahl_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdAuswahl.CellMouseDown

        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        If e.RowIndex >= 0 Then
            grdAuswahl.SelectRow(e.RowIndex)
            ShowPopUp()
        End If
    End Sub

    ''' <summary>
    ''' Colours each row from its counts. RowType (True, False) gives green. (False, True) gives
    ''' orange and locks Löschen. (False, False) gives red and locks both checkboxes.
    ''' </summary>
    Private Sub grdAuswahl_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdAuswahl.CellPainting
        If e.RowIndex >= 0 Then
            Dim Row As DataGridViewRow = grdAuswahl.Rows(e.RowIndex)
            ' A row that is already coloured is skipped, so RowType and the read-only changes run
            ' only on each row's first paint. The colour depends on the counts, not on the current
            ' checkboxes.
            If Row.DefaultCellStyle.BackColor = Color.LightGreen Or Row.DefaultCellStyle.BackColor = Color.Orange Or Row.DefaultCellStyle.BackColor = Color.Red Then
                Return
            End If
            Dim RowBool As Tuple(Of Boolean, Boolean) = CType(RowType(Row), Tuple(Of Boolean, Boolean))
            If RowBool.Item1 = True And RowBool.Item2 = False Then
                Row.DefaultCellStyle.BackColor = Color.LightGreen
                Row.DefaultCellStyle.SelectionBackColor = Color.LightGreen
            ElseIf RowBool.Item1 = False And RowBool.Item2 = True Then
                Row.DefaultCellStyle.BackColor = Color.Orange
                Row.DefaultCellStyle.SelectionBackColor = Color.Orange
                Row.Cells("Löschen").ReadOnly = True
            ElseIf RowBool.Item1 = False And RowBool.Item2 = False Then
                Row.DefaultCellStyle.BackColor = Color.Red
                Row.DefaultCellStyle.SelectionBackColor = Color.Red
                Row.Cells("Löschen").ReadOnly = True
                Row.Cells("Bereinigen").ReadOnly = True
            End If
        End If
    End Sub
    '
    'Regie, Kasse, Bestellung, Projekt, Debitoren, Kreditoren, Geparkte Vorgänge, Termine, Preisspiegel, Kundendienstanlage
    '
    Private Sub ShowPopUp()
        ' Popup attached to the grid, with 'select all' (with a check icon) and 'deselect all'.
        Dim m As New PopUp(grdAuswahl)
        m.AddItem("alle Markieren", "Haeckchen", AddressOf AlleAuswählenPopUpMenuItem_Click)
        m.AddItem("alle Abwählen", AddressOf AlleAbwählenPopUpMenuItem_Click)
        m.Show()
    End Sub
    ''' <summary>
    ''' Sets the proposed action on every unchecked grid row according to its colour. Rows that
    ''' already have a check keep it.
    ''' </summary>
    Private Sub AlleAuswählenPopUpMenuItem_Click(sender As Object, e As EventArgs)
        If grdAuswahl.Rows.Count <= 0 Then Exit Sub
        ' EndEdit commits a pending checkbox edit, so the loop sees current values.
        grdAuswahl.EndEdit()
        For Each row As DataGridViewRow In grdAuswahl.Rows
            ' Empty branch: rows with either flag already set are left as they are.
            If row.Cells("Löschen").Value Or row.Cells("Bereinigen").Value Then
            ElseIf row.DefaultCellStyle.BackColor = Color.LightGreen Then
                row.Cells("Löschen").Value = True
                row.Cells("Bereinigen").Value = False
            ElseIf row.DefaultCellStyle.BackColor = Color.Orange Then
                row.Cells("Bereinigen").Value = True
                row.Cells("Löschen").Value = False
            Else
                ' Red rows get both flags cleared, and so do rows not yet painted, which still
                ' have no colour.
                row.Cells("Löschen").Value = False
                row.Cells("Bereinigen").Value = False
            End If
        Next
        ' RefreshEdit and Refresh redraw the changed checkbox values.
        grdAuswahl.RefreshEdit()
        grdAuswahl.Refresh()
    End Sub
    ''' <summary>
    ''' Clears both flags on every grid row. Read-only cells change too, since read-only only blocks
    ''' user edits, not values set in code.
    ''' </summary>
    Private Sub AlleAbwählenPopUpMenuItem_Click(sender As Object, e As EventArgs)
        If grdAuswahl.Rows.Count <= 0 Then Exit Sub
        grdAuswahl.EndEdit()
        For Each row As DataGridViewRow In grdAuswahl.Rows
            row.Cells("Löschen").Value = False
            row.Cells("Bereinigen").Value = False
        Next
        grdAuswahl.RefreshEdit()
        grdAuswahl.Refresh()
    End Sub

    ''' <summary>
    ''' Classifies a grid row from its count columns into a (delete, clean) pair. It is declared
    ''' without a return type, so it returns Object and callers cast the result to the tuple.
    ''' </summary>
    Public Function RowType(r As Windows.Forms.DataGridViewRow)
        Dim Row As Tuple(Of Boolean, Boolean)
        ' If all eight In counts are zero, the result is (True, False): propose deletion. For
        ' example, all In counts 0 with anzRegieOut 5 still gives (True, False).
        If r.Cells("anzRegieIn").Value = 0 And r.Cells("anzKasseIn").Value = 0 And r.Cells("anzBestellungenIn").Value = 0 _
            And r.Cells("anzProjektIn").Value = 0 And r.Cells("anzDebIn").Value = 0 And r.Cells("anzKredIn").Value = 0 _
            And r.Cells("anzAaIn").Value = 0 And r.Cells("anzTermIn").Value = 0 Then
            Row = New Tuple(Of Boolean, Boolean)(True, False)
        ElseIf (r.Cells("anzRegieIn").Value > 0 Or r.Cells("anzKasseIn").Value > 0 Or r.Cells("anzBestellungenIn").Value > 0 _
                Or r.Cells("anzProjektIn").Value > 0 Or r.Cells("anzAaIn").Value > 0 Or r.Cells("anzTermIn").Value > 0) And _
                (r.Cells("anzRegieOut").Value > 0 Or r.Cells("anzKasseOut").Value > 0 Or r.Cells("anzBestellungenOut").Value > 0 _
                 Or r.Cells("anzProjektOut").Value > 0 Or r.Cells("anzAaOut").Value > 0 Or r.Cells("anzTermOut").Value > 0) Then

            ' Reached when at least one In count and at least one Out count among Regie, Kasse,
            ' Bestellungen, Projekt, Aa and Term are above zero. The result is (False, True):
            ' propose cleaning. For example, anzKasseIn 2 with anzTermOut 1.
            Row = New Tuple(Of Boolean, Boolean)(False, True)
        ElseIf (r.Cells("anzRegieIn").Value > 0 Or r.Cells("anzKasseIn").Value > 0 Or r.Cells("anzBestellungenIn").Value > 0 _
                Or r.Cells("anzProjektIn").Value > 0 Or r.Cells("anzAaIn").Value > 0 Or r.Cells("anzTermIn").Value > 0) And _
                            r.Cells("anzRegieOut").Value = 0 And r.Cells("anzKasseOut").Value = 0 And
                            r.Cells("anzBestellungenOut").Value = 0 And
                            r.Cells("anzProjektOut").Value = 0 And r.Cells("anzAaOut").Value = 0 And r.Cells("anzTermOut").Value = 0 Then
            ' If some of those In counts are above zero and all six Out counts are zero, the
            ' result is (False, False): keep.
            Row = New Tuple(Of Boolean, Boolean)(False, False)


        Else
            ' Every other combination also keeps. For example, anzDebIn 3 with all other counts
            ' zero fails the first test, and because Deb and Kred are not in the later tests, it
            ' lands here.
            Row = New Tuple(Of Boolean, Boolean)(False, False)
        End If

        Return Row
    End Function
    ''' <summary>
    ''' Same classification over a DataRow. SetCheckboxen uses it on the query result before any
    ''' grid exists. Keep both overloads in step when changing the rules.
    ''' </summary>
    Public Function RowType(r As DataRow)

        Dim Row As Tuple(Of Boolean, Boolean)
        If r("anzRegieIn") = 0 And r("anzKasseIn") = 0 And r("anzBestellungenIn") = 0 _
            And r("anzProjektIn") = 0 And r("anzDebIn") = 0 And r("anzKredIn") = 0 _
            And r("anzAaIn") = 0 And r("anzTermIn") = 0 Then
            Row = New Tuple(Of Boolean, Boolean)(True, False)
        ElseIf (r("anzRegieIn") > 0 Or r("anzKasseIn") > 0 Or r("anzBestellungenIn") > 0 _
                Or r("anzProjektIn") > 0 Or r("anzAaIn") > 0 Or r("anzTermIn") > 0) And _
                (r("anzRegieOut") > 0 Or r("anzKasseOut") > 0 Or r("anzBestellungenOut") > 0 _
                 Or r("anzProjektOut") > 0 Or r("anzAaOut") > 0 Or r("anzTermOut") > 0) Then

            Row = New Tuple(Of Boolean, Boolean)(False, True)
        ElseIf (r("anzRegieIn") > 0 Or r("anzKasseIn") > 0 Or r("anzBestellungenIn") > 0 _
                Or r("anzProjektIn") > 0 Or r("anzAaIn") > 0 Or r("anzTermIn") > 0) And _
                            r("anzRegieOut") = 0 And r("anzKasseOut") = 0 And
                            r("anzBestellungenOut") = 0 And
                            r("anzProjektOut") = 0 And r("anzAaOut") = 0 And r("anzTermOut") = 0 Then
            Row = New Tuple(Of Boolean, Boolean)(False, False)


        Else
            Row = New Tuple(Of Boolean, Boolean)(False, False)
        End If

        Return Row
    End Function

    ''' <summary>
    ''' Runs the overview stored procedure for the customer range into dt, sets the proposed flags
    ''' and returns the same table.
    ''' </summary>
    Private Function GetKundenUebersicht(ByVal dt As DataTable) As DataTable

        Dim SqlCmd As New SqlClient.SqlCommand()
        SqlCmd.CommandText = "DSGVO_Adressen_Uebersicht"
        SqlCmd.CommandTimeout = 3600
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.Connection = Basis.Datenbank.SqlConnect.GetSqlCon()

        Dim paramVon As SqlClient.SqlParameter
        paramVon = SqlCmd.Parameters.Add("@KdNrVon", SqlDbType.Int)
        paramVon.Direction = ParameterDirection.Input
        SqlCmd.Parameters("@KdNrVon").Value = KundeVon


        Dim paramBis As SqlClient.SqlParameter
        paramBis = SqlCmd.Parameters.Add("@KdNrBis", SqlDbType.Int)
        paramBis.Direction = ParameterDirection.Input
        ' A KundeBis of 0 (the default) widens the upper bound to 1999999999, so only KundeVon
        ' limits the range.
        If KundeBis > 0 Then
            SqlCmd.Parameters("@KdNrBis").Value = KundeBis
        Else
            SqlCmd.Parameters("@KdNrBis").Value = 1999999999
        End If

        'Adapter anlegen, anhängen und füllen
        Dim Adapter As New SqlClient.SqlDataAdapter(SqlCmd)
        ' Fill opens a closed connection itself and closes it again afterwards. The result must
        ' contain Löschen and Bereinigen columns, because SetCheckboxen writes to them.
        Adapter.Fill(dt)

        SetCheckboxen(dt)

        Return dt

    End Function

    ''' <summary>
    ''' Writes each row's RowType result as 1 or 0 into Löschen and Bereinigen. The row is typed as
    ''' Object, so the DataRow overload of RowType is chosen at run time.
    ''' </summary>
    Public Sub SetCheckboxen(ByVal dt As DataTable)
        For Each row As Object In dt.Rows
            Dim regressionRow As Tuple(Of Boolean, Boolean) = CType(RowType(row), Tuple(Of Boolean, Boolean))
            ' For example, (False, True) gives Löschen 0 and Bereinigen 1.
            row("Löschen") = IIf(regressionRow.Item1, 1, 0)
            row("Bereinigen") = IIf(regressionRow.Item2, 1, 0)
        Next
    End Sub

    ''' <summary>
    ''' Shows the two action columns and the Kostenüberwachung and Kundendienstanlage columns as
    ''' checkboxes.
    ''' </summary>
    Private Sub SetColumnFormat(grd As Controls.EvrovanDataGridView)
        grd.SetColumnFormat("Löschen", Quatero.Controls.EvrovanDataGridViewColumnFormat.AuswahlFeld)
        grd.SetColumnFormat("Bereinigen", Quatero.Controls.EvrovanDataGridViewColumnFormat.AuswahlFeld)
        grd.SetColumnFormat("Kostenüberwachung", Quatero.Controls.EvrovanDataGridViewColumnFormat.AuswahlFeld)
        grd.SetColumnFormat("Kundendienstanlage", Quatero.Controls.EvrovanDataGridViewColumnFormat.AuswahlFeld)
    End Sub

    ''' <summary>
    ''' Locks all columns, lists Löschen and Bereinigen as the editable columns, then applies their
    ''' checkbox format again.
    ''' </summary>
    Private Sub SetColumnsReadOnly(grd As Controls.EvrovanDataGridView)
        grd.SetColumnsReadOnly()
        grd.EvrovanDGVEditColumns = {"Löschen", "Bereinigen"}
        grd.SetColumnFormat("Löschen", Quatero.Controls.EvrovanDataGridViewColumnFormat.AuswahlFeld)
        grd.SetColumnFormat("Bereinigen", Quatero.Controls.EvrovanDataGridViewColumnFormat.AuswahlFeld)
    End Sub
    Private Sub SetColumnHeader(grd As Controls.EvrovanDataGridView)
        ' Guard for a grid with no generated columns. Every column named below must be present in
        ' the query result.
        If grd.Columns.Count > 0 Then

            grd.Columns("anzRegieIn").HeaderText = "Regie innerhalb 10-Jahres-Frist"
            grd.Columns("anzRegieOut").HeaderText = "Regie außerhalb 10-Jahres-Frist"
            grd.Columns("anzKasseIn").HeaderText = "Kasse innerhalb 10-Jahres-Frist"
            grd.Columns("anzKasseOut").HeaderText = "Kasse außerhalb 10-Jahres-Frist"
            grd.Columns("anzBestellungenIn").HeaderText = "Bestellungen innerhalb 10-Jahres-Frist"
            grd.Columns("anzBestellungenOut").HeaderText = "Bestellungen außerhalb 10-Jahres-Frist"
            grd.Columns("anzProjektIn").HeaderText = "Projekt innerhalb 10-Jahres-Frist"
            grd.Columns("anzProjektOut").HeaderText = "Projekt außerhalb 10-Jahres-Frist"
            grd.Columns("anzDebIn").HeaderText = "Debitoren innerhalb 10-Jahres-Frist"
            grd.Columns("anzDebOut").HeaderText = "Debitoren außerhalb 10-Jahres-Frist"
            grd.Columns("anzKredIn").HeaderText = "Kreditoren innerhalb 10-Jahres-Frist"
            grd.Columns("anzKredOut").HeaderText = "Kreditoren außerhalb 10-Jahres-Frist"
            grd.Columns("anzKost").HeaderText = "Kostenüberwachung vorhanden"
            grd.Columns("anzAaIn").HeaderText = "Geparkte Vorgänge innerhalb 10-Jahres-Frist"
            grd.Columns("anzAaOut").HeaderText = "Geparkte Vorgänge außerhalb 10-Jahres-Frist"
            grd.Columns("anzTermIn").HeaderText = "Termine innerhalb 10-Jahres-Frist"
            grd.Columns("anzTermOut").HeaderText = "Termine außerhalb 10-Jahres-Frist"
            grd.Columns("anzPreis").HeaderText = "Preisspiegel"
            grd.Columns("vorhKd").HeaderText = "Kundendienstanlage vorhanden"

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds _DSGVOObjCol from the grid's rows, meaning the current view and not the full table.
    ''' Only rows with Löschen or Bereinigen checked are kept.
    ''' </summary>
    Private Sub FillCol()
        _DSGVOObjCol.Clear()
        For Each row As DataGridViewRow In grdAuswahl.Rows
            If row.Cells("Löschen").Value Or row.Cells("Bereinigen").Value Then
                _DSGVOObjCol.Add(ConvertRowToDSGVOObject(row))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies one grid row into a DSGVOObj through the conversion helpers. Nummer is converted to
    ''' text and then passed to CInt, which throws if that text is not a number.
    ''' </summary>
    Public Function ConvertRowToDSGVOObject(r As Windows.Forms.DataGridViewRow)
        Dim Temp As New Quatero.Adressen.Allgemein.DSGVOObj

        Temp.Loeschen = UtilBool.Convert(r.Cells("Löschen").Value)
        Temp.Bereinigen = UtilBool.Convert(r.Cells("Bereinigen").Value)
        Temp.Nummer = CInt(UtilString.Convert(r.Cells("Nummer").Value))
        Temp.Gruppe = UtilString.Convert(r.Cells("Gruppe").Value)
        Temp.Name1 = UtilString.Convert(r.Cells("Name1").Value)
        Temp.Name2 = UtilString.Convert(r.Cells("Name2").Value)
        Temp.Strasse = UtilString.Convert(r.Cells("Strasse").Value)
        Temp.Ort = UtilString.Convert(r.Cells("Ort").Value)
        Temp.anzRegieIn = UtilInt.Convert(r.Cells("anzRegieIn").Value)
        Temp.anzRegieOut = UtilInt.Convert(r.Cells("anzRegieOut").Value)
        Temp.anzKasseIn = UtilInt.Convert(r.Cells("anzKasseIn").Value)
        Temp.anzKasseOut = UtilInt.Convert(r.Cells("anzKasseOut").Value)
        Temp.anzBestellungenIn = UtilInt.Convert(r.Cells("anzBestellungenIn").Value)
        Temp.anzBestellungenOut = UtilInt.Convert(r.Cells("anzBestellungenOut").Value)
        Temp.anzProjektIn = UtilInt.Convert(r.Cells("anzProjektIn").Value)
        Temp.anzProjektOut = UtilInt.Convert(r.Cells("anzProjektOut").Value)
        Temp.anzDebIn = UtilInt.Convert(r.Cells("anzDebIn").Value)
        Temp.anzDebOut = UtilInt.Convert(r.Cells("anzDebOut").Value)
        Temp.anzKredIn = UtilInt.Convert(r.Cells("anzKredIn").Value)
        Temp.AnzKredOut = UtilInt.Convert(r.Cells("anzKredOut").Value)
        Temp.anzKost = UtilInt.Convert(r.Cells("anzKost").Value)
        Temp.anzAaIn = UtilInt.Convert(r.Cells("anzAaIn").Value)
        Temp.anzAaOut = UtilInt.Convert(r.Cells("anzAaOut").Value)
        Temp.anzTermIn = UtilInt.Convert(r.Cells("anzTermIn").Value)
        Temp.anzTermOut = UtilInt.Convert(r.Cells("anzTermOut").Value)
        Temp.anzPreis = UtilInt.Convert(r.Cells("anzPreis").Value)
        Temp.vorKund = UtilBool.Convert(r.Cells("vorhKD").Value)
        Return Temp
    End Function


    ''' <summary>
    ''' Lower customer number. It must be set before the form is shown, because Init starts the
    ''' query on Shown.
    ''' </summary>
    Public Property _KundeVon As Integer
        Get
            Return KundeVon
        End Get
        Set(value As Integer)
            KundeVon = value
        End Set
    End Property
    ''' <summary>
    ''' Upper customer number; 0 or less means no upper limit.
    ''' </summary>
    Public Property _KundeBis As Integer
        Get
            Return KundeBis
        End Get
        Set(value As Integer)
            KundeBis = value
        End Set
    End Property


End Class
