' Switches the customer-service module between the old setting (version 10) and the new setting
' (version 12), and shows each step in a list box. Each button first asks for confirmation and
' then clears the log. It then runs the same sequence: stop the ticker in the hosting Access
' application, save the module version, reset the customer-service rows in the SQL script-version
' table to 11.0001, and start the database update macro. Log lines reach the list box through
' Invoke. ExportLogToFile appends the list box contents to a timestamped text file in the data
' directory.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports Quatero.Basis.IxmeTo

''' <summary>
''' Formular zur Konvertierung verschiedener Modulversionen untereinander
''' </summary>
Public Class KDUmstellung
    Inherits VorgabeForm


    Private LOG_FILE_PATH As String = "Log_KundendienstModul"
    Private isExecuting As Boolean
    Private nImportTimer As Timer
    Private nWaitTimer As Timer
    Private nCountImportSätze As Integer
    Private nCountImportGsVerbSätze As Integer
    Private nCmd As SqlClient.SqlCommand = Nothing
    Private nDtCheckBefehle As DataTable
    Private nGsMeldungGeschrieben As Boolean
    Private nSqlReRech As SqlConnectResult
    Private nSqlReBuch As SqlConnectResult

    Public Sub New()


        InitializeComponent()

        ' The path is built once per form instance from the data directory, the base name and the
        ' current time, with dots and colons replaced by underscores. A time text of "13:05:00"
        ' therefore becomes "13_05_00", and every export from this form appends to that one file.
        LOG_FILE_PATH = UtilString.MakeDirNameWithBackSlash(VorgabeApp.ProgPfad.DatenPfad) & LOG_FILE_PATH & "_" & DateTime.Now.ToString.Replace(".", "_").Replace(":", "_") & ".txt"
    End Sub

    Private Sub FiBuUmstellung_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SetFormAnsicht()
        ' A missing value returns -1, and only exactly 12 counts as switched. The FiBu warning
        ' shows unless Debitoren is 12. The address warning shows only when Debitoren is 12 and
        ' Adressen is not.
        If VorgabeDouble.GetVorgabewert("EvrovanModul_Debitoren", -1) = 12 Then
            lblFibuAchtung.Visible = False
            If VorgabeDouble.GetVorgabewert("EvrovanModul_Adressen", -1) = 12 Then
                lblAdressenAchtung.Visible = False
            Else
                lblAdressenAchtung.Visible = True

            End If
        Else
            lblFibuAchtung.Visible = True
            lblAdressenAchtung.Visible = False
        End If
    End Sub

    Private Sub KDUmstellung_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' This only warns; closing is not cancelled.
        If isExecuting Then
            MsgBox("Der Import läuft weiter auch wenn Sie das Formular schließen", MsgBoxStyle.Exclamation, "Achtung")
        End If
    End Sub
    ''' <summary>
    ''' Verändert die Ansicht des Formulars
    ''' </summary>
    Private Sub SetFormAnsicht()
        ' Both buttons are hidden first, so after each call exactly one of them is visible,
        ' matching the stored version.
        btnKDAltZurück.Visible = False
        btnKDNeuUmstellen.Visible = False
        ' Any value other than 12 is treated as the old customer service, including -1 for a
        ' missing value and 10.
        If VorgabeDouble.GetVorgabewert("EvrovanModul_Kundendienst", -1) = 12 Then
            lblAchtung.Text = "Ihr Programm ist aktuell auf den neuen Kundendienst eingestellt!"
            btnKDAltZurück.Visible = True
        Else
            lblAchtung.Text = "Ihr Programm ist aktuell auf den alten Kundendienst eingestellt!"
            btnKDNeuUmstellen.Visible = True
        End If


    End Sub

    Private Sub btnKDNeuUmstellen_Click(sender As System.Object, e As System.EventArgs) Handles btnKDNeuUmstellen.Click
        If Not IsBestätigt() Then Exit Sub

        ClearLog()
        WriteLog("Kundendienst umstellen gestartet.")
        btnKDNeuUmstellen.Enabled = False

        ' Import exports the log itself, so unlike the reset handler this one does not call
        ' ExportLogToFile.
        Import()
        SetFormAnsicht()
    End Sub

    Private Sub btnKDAltZurück_Click(sender As System.Object, e As System.EventArgs) Handles btnKDAltZurück.Click
        If Not IsBestätigt() Then Exit Sub

        ClearLog()
        WriteLog("Kundendienst zurücksetzen gestartet.")
        btnKDAltZurück.Enabled = False

        Zurück()
        ' Zurück writes no file, so the handler exports here. If Zurück throws, this line is not
        ' reached.
        ExportLogToFile(LOG_FILE_PATH)
        SetFormAnsicht()
    End Sub
#Region "Umstellung"
    ''' <summary>
    ''' Stellt die Versionen der Datenbank oder des Moduls wieder auf Stand vor Umstellung zurück
    ''' </summary>
    Private Sub Zurück()
        Try
            Cursor = Cursors.WaitCursor
            TickerAusschalten()
            ' The version is saved before the script table is touched, so a failed save leaves the
            ' script rows unchanged. The database update runs last, after both values are set.
            If Not VersionSetzen(10) Then Exit Sub
            If Not VersionSqlScriptsTabelleZurücksetzen() Then Exit Sub
            DbAktualisieren()
            WriteLog("Zurücksetzen erfolgreich abgeschlossen!")
            isExecuting = False
            If ParentForm IsNot Nothing Then ParentForm.Activate()

        Catch ex As Exception
            Throw ex
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Führt die Aktualisierung oder den Import durch.
    ''' </summary>
    Private Sub Import()
        Try
            Cursor = Cursors.WaitCursor
            TickerAusschalten()

            ' This is the same sequence as Zurück, but with version 12.
            If Not VersionSetzen(12) Then Exit Sub
            If Not VersionSqlScriptsTabelleZurücksetzen() Then Exit Sub
            DbAktualisieren()

            WriteLog("Import erfolgreich abgeschlossen.")

            ExportLogToFile(LOG_FILE_PATH)
            isExecuting = False
            If ParentForm IsNot Nothing Then ParentForm.Activate()
        Catch ex As Exception
            WriteLog("Fehler bei Umstellung: " & ex.Message)
            WriteLog("Umstellung mit Fehlern abgeschlossen!")
            ExportLogToFile(LOG_FILE_PATH)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Datenbanken aktualisieren.
    ''' </summary>
    Private Sub DbAktualisieren()
        WriteLog("Datenbanken aktualisieren wird gestartet.")
        ' Without an Access application, only a log line is written. The caller still goes on and
        ' logs success.
        If VorgabeApp.AccessApplication Is Nothing Then WriteLog("Datenbanken aktualisieren geht nur über MDE!!!") : Exit Sub
        VorgabeApp.AccessApplication.Run("StartDatenbankenAktualisieren")
        ' This brings the form back to the front after the Access macro has run.
        Activate()

    End Sub

    ''' <summary>
    ''' Entries with a positive error number are logged as errors with their number and line. All
    ''' others are logged as messages. Blank lines separate the entries in the list box.
    ''' </summary>
    Private Sub InfoMessage(sender As Object, e As SqlClient.SqlInfoMessageEventArgs)
        For Each anError As SqlClient.SqlError In e.Errors
            If anError.Number > 0 Then
                WriteLog("")
                WriteLog("Fehler " & anError.Number & " in Zeile " & anError.LineNumber & ": " & anError.Message)
                WriteLog("")
                WriteLog("")
            Else
                WriteLog("")
                WriteLog("Meldung in Zeile " & anError.LineNumber & ": " & anError.Message)
                WriteLog("")
                WriteLog("")
            End If
        Next
    End Sub

    Private Function VersionSetzen(ByVal VersionNr As Integer) As Boolean
        ' This is logged before the save is attempted, so it also appears when the save fails.
        WriteLog("Kundendienst wurde auf Version " & VersionNr & " gesetzt.")
        Try
            VorgabeDouble.SaveVorgabewert("EvrovanModul_Kundendienst", VersionNr)
        Catch ex As Exception
            WriteLog("Fehler bei VersionSetzen: " & ex.Message)
            Return False
        End Try
        WriteLog("Kundendienst Version gesetzt.")

        ' The value is read back so the log shows what was actually stored.
        WriteLog("Kundendienst: " & VorgabeDouble.GetVorgabewert("EvrovanModul_Kundendienst", -1))
        WriteLog("")
        Return True
    End Function

    Private Function VersionSqlScriptsTabelleZurücksetzen() As Boolean
        Try
            ' Both customer-service script rows get 11.0001 in both directions, switching and
            ' resetting alike.
            DbConnect.SqlConnector.RunSql("UPDATE System_SQLScriptVersionen SET Version=11.0001 WHERE  (ScriptName='SQLKundendienst_StoredProcs'  OR ScriptName='SQLKundendienst_Tabellen' )")

        Catch ex As Exception
            WriteLog("Fehler bei VersionSqlScriptsTabelleZurücksetzen: " & ex.Message)
            Return False
        End Try

        Return True


    End Function

    ''' <summary>
    ''' Nutzer zur Bestätigung der Umstellung auffordern
    ''' </summary>
    Private Function IsBestätigt() As Boolean
        ' Only the custom Yes result confirms. Cancel or any other close returns False.
        If EvrovanMsgBox.Show("Wirklich ausführen?", EvrovanMsgBoxStyle.ButtonYesNoCustum, "Ausführen", "Abbrechen", "Bestätigung") = EvrovanMsgBoxResult.EvrovanYes Then
            Return True
        End If
        Return False
    End Function
#End Region

#Region "Logfileexport und setzen von Text in die Listbox"

    Private Sub btnExportEditor_Click(sender As System.Object, e As System.EventArgs) Handles btnExportEditor.Click
        Dim DateiPfad As String = LOG_FILE_PATH
        ExportLogToFile(DateiPfad)
        ' The current list is exported before Notepad opens. Each click appends one more block to
        ' the same file.
        Dim Reader As Process = Process.Start("notepad", DateiPfad)
    End Sub

    Private Sub ExportLogToFile(ByVal DateiPfad As String)

        ' The True argument makes the writer append and create the file if it is missing. Each
        ' call adds a header with the current time, every list line in display order, and a
        ' footer.
        Using writer As New IO.StreamWriter(DateiPfad, True)
            'Kopfdaten
            writer.WriteLine("--------------- " & Date.Now & " ---------------")

            'Inhalt der ListBox von oben nach unten exportieren
            For Each line As Object In liAusgabe.Items
                writer.WriteLine(line)
            Next

            'Footerdaten
            writer.WriteLine("")
            writer.WriteLine("---------------------------------------------------")
            writer.WriteLine("")
            writer.Close()
        End Using
    End Sub

    Private Sub TickerAusschalten()
        If VorgabeApp.AccessApplication Is Nothing Then
            Exit Sub
        End If
        VorgabeApp.AccessApplication.Run("StopTicker")
        ' DoEvents lets the form process pending messages after the Access call.
        Application.DoEvents()
    End Sub
#End Region

#Region "ListBox"
    'Keine Ahnung warum das so kompliziert mit ClearLog() ist.
#Region "Delegates"
    Private Delegate Sub DelSetLiAusgabeText(ByVal Text As String)
    Private Delegate Sub DelClearLiAusgabeItems()
    Private Delegate Sub DelLiAusgabeRemoveAndAllLastLine(ByVal Text As String)
#End Region

    Private Sub SetLiAusgabeText(ByVal Text As String)
        liAusgabe.Items.Add("> " & Text)
        ' Selecting the last item scrolls the list to the newest line. DoEvents repaints it during
        ' the long synchronous steps.
        liAusgabe.SelectedIndex = liAusgabe.Items.Count - 1
        Application.DoEvents()
    End Sub

    Private Sub WriteLog(ByVal Text As String)
        Try
            ' Invoke runs the add on the form's UI thread. Any exception from Invoke is only
            ' printed to debug output, so logging never stops the conversion.
            Me.Invoke(New DelSetLiAusgabeText(AddressOf SetLiAusgabeText), New Object() {Text})
        Catch ex As Exception
            Debug.Print("WriteLogFehler: " & ex.Message)
        End Try
    End Sub

    Private Sub ClearLiAusgabeItems()
        liAusgabe.Items.Clear()
    End Sub

    Private Sub ClearLog()
        Try
            ' Failures are silently ignored here.
            Me.Invoke(New DelClearLiAusgabeItems(AddressOf ClearLiAusgabeItems), New Object() {})
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LiAusgabeRemoveAndAllLastLine(ByVal Text As String)
        ' On an empty list, the index is -1 and RemoveAt throws. OverWriteLastLog swallows that
        ' exception.
        liAusgabe.Items.RemoveAt(liAusgabe.Items.Count - 1)
        SetLiAusgabeText(Text)
    End Sub

    Private Sub OverWriteLastLog(ByVal Text As String)
        Try
            Me.Invoke(New DelLiAusgabeRemoveAndAllLastLine(AddressOf LiAusgabeRemoveAndAllLastLine), New Object() {Text})
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
