' Switches the debtor and creditor bookkeeping between an old and a new data layout, and offers
' check, edit and free-SQL tools for the result. An import first sets the module version to 12 and
' resets script version entries. It then runs Debitoren_AlteDatenZuNeu and/or
' Kreditoren_AlteDatenZuNeu asynchronously, while a timer writes row counts into the log list.
' ImportEndeCallback, on the command's completion thread, either hands over to the creditor stage
' or finishes with fee posting, form-type creation and a log file. A reset sets version 10 and
' empties the new tables synchronously. Log writes go through Invoke, and the shared fields
' nCurrModul, nImportModule and isExecuting tell the timers and the callback which stage is
' running.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient
Imports System.IO
Public Class FiBuUmstellung
    Inherits VorgabeForm

    ''' <summary>
    ''' Name of the XML resource read by LoadScriptCombo; its CheckBefehl table supplies the columns
    ''' ID, Type, Text, Command and CommandCount used below.
    ''' </summary>
    Private Const m_FILENAME As String = "DebiKrediImportPrüfBefehle.xml"
    ''' <summary>
    ''' The three delegates let WriteLog, ClearLog and OverWriteLastLog marshal list-box changes
    ''' onto the UI thread with Invoke, because ImportEndeCallback runs on the thread that completes
    ''' the asynchronous SQL command.
    ''' </summary>
    Private Delegate Sub DelSetLiAusgabeText(ByVal Text As String)
    Private Delegate Sub DelClearLiAusgabeItems()
    Private Delegate Sub DelLiAusgabeRemoveAndAllLastLine(ByVal Text As String)

    ''' <summary>
    ''' Holds only the base name until the constructor turns it into a full time-stamped path; every
    ''' export during this form's life appends to that one file.
    ''' </summary>
    Private LOG_FILE_PATH As String = "Log_FinanzModule"
    Public Property AutoStartImport As Boolean = False

    ''' <summary>
    ''' True while a stored-procedure stage runs; set by Import and the AltZuNeu functions, cleared
    ''' in ImportEndeCallback's Finally, polled by WaitForStart_KreditorenAltZuNeu and read by
    ''' FormClosing.
    ''' </summary>
    Private isExecuting As Boolean
    ''' <summary>
    ''' Stage whose procedure is running now; it selects the tables PrintImportProgress counts and
    ''' decides, with nImportModule, whether the callback finishes the import.
    ''' </summary>
    Private nCurrModul As ModulOption
    ''' <summary>
    ''' Scope that was requested, kept for the callback and InportEnde after Import has returned.
    ''' </summary>
    Private nImportModule As ImportOption
    Private nImportTimer As Timer
    Private nWaitTimer As Timer
    ''' <summary>
    ''' Totals counted in the Auftrag source tables before each stage starts, used as the 'von'
    ''' figure of the progress lines.
    ''' </summary>
    Private nCountImportSätze As Integer
    Private nCountImportGsVerbSätze As Integer
    ''' <summary>
    ''' Count command reused by every progress poll; each stage sets it to Nothing so
    ''' PrintImportProgress builds a new one.
    ''' </summary>
    Private nCmd As SqlCommand = Nothing
    ''' <summary>
    ''' Full set of check definitions from the resource; LoadScriptData looks up the Command of the
    ''' chosen ID here.
    ''' </summary>
    Private nDtCheckBefehle As DataTable

    Private nGsMeldungGeschrieben As Boolean
    ''' <summary>
    ''' Editable result sets created by ShowSatz for the invoice and booking grids; they stay
    ''' Nothing until a number has been looked up.
    ''' </summary>
    Private nSqlReRech As SqlConnectResult
    Private nSqlReBuch As SqlConnectResult

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' The record-edit and SQL tabs start hidden; btnFreischaltung_Click adds them back after
        ' the matching key code.
        Me.TabCtl.TabPages.Remove(TabSatzBearbeiten)
        Me.TabCtl.TabPages.Remove(TabSQL)

        ' Builds DatenPfad\Log_FinanzModule_<timestamp>.txt; dots and colons of the culture's date
        ' string become underscores because a colon is not allowed in a Windows file name, while
        ' the space between date and time stays.
        LOG_FILE_PATH = UtilString.MakeDirNameWithBackSlash(VorgabeApp.ProgPfad.DatenPfad) & LOG_FILE_PATH & "_" & Date.Now.ToString.Replace(".", "_").Replace(":", "_") & ".txt"
    End Sub

    ''' <summary>
    ''' Shared entry for an automatic run: when the debtor module setting already reads 12, the
    ''' version Import sets, nothing opens; otherwise a topmost modal form starts the combined
    ''' import from its Shown handler, with the unlock button hidden.
    ''' </summary>
    Public Shared Sub StartImport()
        If VorgabeDouble.GetVorgabewert("EvrovanModul_Debitoren", -1) = 12 Then Exit Sub
        Dim nFrm As New FiBuUmstellung
        nFrm.TopMost = True
        nFrm.btnFreischaltung.Visible = False
        nFrm.AutoStartImport = True
        nFrm.ShowDialog()
    End Sub

    Private Sub FiBuUmstellung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With the setting already at 12 only the warning label is made visible and the function
        ' buttons are not switched on here; otherwise the FunktionButtons group is shown.
        If VorgabeDouble.GetVorgabewert("EvrovanModul_Debitoren", -1) = 12 Then
            Me.lblAchtung.Visible = True
        Else
            Me.FelderEinAusBlenden("FunktionButtons", True)
        End If
    End Sub

    Private Sub FiBuUmstellung_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The automatic run hides the buttons and calls Import directly, skipping the confirmation
        ' and ClearLog that the buttons perform.
        If AutoStartImport Then
            Me.FelderEinAusBlenden("FunktionButtons", False)
            Import(ImportOption.DebiUndKredi)
        End If
    End Sub

    Private Sub FiBuUmstellung_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only warns; the close is not cancelled and the running asynchronous command is not
        ' stopped.
        If Me.isExecuting Then
            MsgBox("Der Import läuft weiter auch wenn Sie das Formular schließen", MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "Achtung")
        End If
    End Sub

    Private Sub btnFreischaltung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFreischaltung.Click
        ' The entry box masks the input; the result is upper-cased before each comparison, so the
        ' codes match regardless of letter case.
        Dim nEingabe As New Quatero.Basis.Forms.EvrovanEingabeBox("Keycode", "Sicherheitsabfrage", "")
        nEingabe.EingabeFeld.UseSystemPasswordChar = True
        nEingabe.ShowDialog()
        If UtilString.NZ(nEingabe.Result).ToUpper = "<KEYCODE_1>" Then
            Me.FelderEinAusBlenden("FunktionButtons", True)
        ElseIf UtilString.NZ(nEingabe.Result).ToUpper = "<KEYCODE_2>" Then
            If VorgabeDouble.GetVorgabewert("EvrovanModul_Adressen", -1) = 12 Then
                Me.lblAchtung.Visible = True
                Me.lblAchtung.ForeColor = Color.Red
                Me.lblAchtung.Text = "ACHTUNG! Zurücksetzen auf alte Debitoren nicht möglich, da auf neue Finanzmodule eingestellt ist"
            Else
                Me.FelderEinAusBlenden("FunktionButtons", True)
                Me.FelderEinAusBlenden("FunktionButtons2", True)
            End If
        ElseIf UtilString.NZ(nEingabe.Result).ToUpper = "<KEYCODE_3>" Then
            Me.TabCtl.TabPages.Add(TabSatzBearbeiten)
            Me.TabCtl.TabPages.Add(TabSQL)
        End If
    End Sub

    ''' <summary>
    ''' Each conversion button follows the same order: confirm, clear the list, write a start line,
    ''' disable itself so no second overlapping run can start, then call Import with its scope; the
    ''' button stays disabled while the form is open.
    ''' </summary>
    Private Sub btnDebiKrediUmstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebiKrediUmstellen.Click
        If Not IsBestätigt() Then Exit Sub
        ClearLog()
        WriteLog("Debitoren und Kreditoren umstellen gestartet.")
        btnDebiKrediUmstellen.Enabled = False
        Me.Import(ImportOption.DebiUndKredi)
    End Sub

    Private Sub btnDebitorenUmstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebitorenUmstellen.Click
        If Not IsBestätigt() Then Exit Sub
        ClearLog()
        WriteLog("Debitoren umstellen gestartet.")
        btnDebitorenUmstellen.Enabled = False
        Me.Import(ImportOption.Debitoren)
    End Sub

    Private Sub btnKreditorenUmstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKreditorenUmstellen.Click
        If Not IsBestätigt() Then Exit Sub
        ClearLog()
        WriteLog("Kreditoren umstellen gestartet.")
        btnKreditorenUmstellen.Enabled = False
        Me.Import(ImportOption.Kreditoren)
    End Sub

    ''' <summary>
    ''' The reset buttons mirror this but call the synchronous Zurück, so the log is complete when
    ''' it is exported right after the call.
    ''' </summary>
    Private Sub btnDebiKrediZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebiKrediZurück.Click
        If Not IsBestätigt() Then Exit Sub
        ClearLog()
        WriteLog("Debitoren und Kreditoren zurücksetzen gestartet.")
        btnDebiKrediZurück.Enabled = False
        Me.Zurück(ImportOption.DebiUndKredi)
        ExportLogToFile(LOG_FILE_PATH)
    End Sub

    Private Sub btnDebiZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebiZurück.Click
        If Not IsBestätigt() Then Exit Sub
        ClearLog()
        WriteLog("Debitoren zurücksetzen gestartet.")
        btnDebiZurück.Enabled = False
        Me.Zurück(ImportOption.Debitoren)
        ExportLogToFile(LOG_FILE_PATH)
    End Sub

    Private Sub btnKrediZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKrediZurück.Click
        If Not IsBestätigt() Then Exit Sub
        ClearLog()
        WriteLog("Kreditoren zurücksetzen gestartet.")
        btnKrediZurück.Enabled = False
        Me.Zurück(ImportOption.Kreditoren)
        ExportLogToFile(LOG_FILE_PATH)
    End Sub

    ''' <summary>
    ''' Resets to the old modules: sets version 10 through VersionSetzen and stops if that fails,
    ''' then empties the new-layout tables of the chosen scope on the UI thread; exceptions go on to
    ''' the button handler after the cursor is restored.
    ''' </summary>
    Private Sub Zurück(ByVal importModule As ImportOption)
        Try
            Me.nImportModule = importModule
            Me.Cursor = Cursors.WaitCursor
            If Not VersionSetzen(10) Then Exit Sub

            Select Case importModule
                Case ImportOption.DebiUndKredi
                    ZurückDebitoren()
                    ZurückKreditoren()
                Case ImportOption.Debitoren
                    ZurückDebitoren()
                Case ImportOption.Kreditoren
                    ZurückKreditoren()
            End Select
            WriteLog("Zurücksetzen erfolgreich abgeschlossen!")
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Deletes all rows of twelve DebiVerw tables and the two FiBu export tables, then logs row
    ''' counts; Auftrag_Debitoren, the source that DebitorenAltZuNeu counts, is not deleted.
    ''' </summary>
    Private Sub ZurückDebitoren()
        DbConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_Buchungen")
        DbConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_BuchungsLog")
        DbConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_Filter")
        DbConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_MahnungDrucken_Auswahl")
        DbConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_Rechnungen")
        DbConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_Sicherheiten")
        DbConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_Temp_RechnungAuswahl")
        DbConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_TempAuswahl")
        DbConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_TempAuswahlErweitert")
        DbConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_TempGsAuswahl")
        DbConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_DTAUS")
        DbConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_VerbuchteGutschriften")
        DbConnect.SqlConnector.RunSql("DELETE FROM Fibu_Export_AusgangskorbDetail")
        DbConnect.SqlConnector.RunSql("DELETE FROM FiBu_Export_Auswahl")

        WriteLog("--Anzahl Sätze in Debitoren Tabellen--")
        WriteLog("Auftrag_Debitoren: " & DbConnect.SqlConnector.DCount("RechNr", "Auftrag_Debitoren", ""))
        WriteLog("DebiVerw_Rechnungen: " & DbConnect.SqlConnector.DCount("RechNr", "DebiVerw_Rechnungen", ""))
        WriteLog("DebiVerw_Buchungen: " & DbConnect.SqlConnector.DCount("RechNr", "DebiVerw_Buchungen", ""))
        WriteLog("")
    End Sub

    ''' <summary>
    ''' Creditor counterpart: empties the seven KrediVerw tables and logs the counts of
    ''' Auftrag_Kreditoren and the two main target tables.
    ''' </summary>
    Private Sub ZurückKreditoren()
        DbConnect.SqlConnector.RunSql("DELETE FROM KrediVerw_Buchungen")
        DbConnect.SqlConnector.RunSql("DELETE FROM KrediVerw_Buchungslog")
        DbConnect.SqlConnector.RunSql("DELETE FROM KrediVerw_Rechnungen")
        DbConnect.SqlConnector.RunSql("DELETE FROM KrediVerw_Temp_RechnungAuswahl")
        DbConnect.SqlConnector.RunSql("DELETE FROM KrediVerw_Temp_RechnungAuswahlErweitert")
        DbConnect.SqlConnector.RunSql("DELETE FROM KrediVerw_TempGsAuswahl")
        DbConnect.SqlConnector.RunSql("DELETE FROM KrediVerw_VerbuchteGutschriften")

        WriteLog("--Anzahl Sätze in Kreditoren Tabellen--")
        WriteLog("Auftrag_Kreditoren: " & DbConnect.SqlConnector.DCount("RechNr", "Auftrag_Kreditoren", ""))
        WriteLog("KrediVerw_Rechnungen: " & DbConnect.SqlConnector.DCount("RechNr", "KrediVerw_Rechnungen", ""))
        WriteLog("KrediVerw_Buchungen: " & DbConnect.SqlConnector.DCount("RechNr", "KrediVerw_Buchungen", ""))
        WriteLog("")
    End Sub

    ''' <summary>
    ''' Starts a conversion and returns as soon as the first stored procedure is running; the rest
    ''' happens in the timers and in ImportEndeCallback.
    ''' </summary>
    Private Sub Import(ByVal importModule As ImportOption)
        Try
            Me.nImportModule = importModule
            Me.Cursor = Cursors.WaitCursor
            ' The check tab is taken off for the rest of the form's life, so LoadScriptCombo
            ' cannot run during or after the import; DoEvents lets the tab control repaint before
            ' the blocking steps.
            Me.TabCtl.TabPages.Remove(TabPrüfen)
            Application.DoEvents()
            TickerAusschalten()
            ' Version 12 is set and the script version rows are reset before any data is
            ' converted; if either step fails, Import stops and that step has already logged its
            ' error.
            If Not VersionSetzen(12) Then Exit Sub
            If Not VersionSqlScriptsTabelleZurücksetzen() Then Exit Sub

            ' Without a host application object the initialisation is only logged as skipped and
            ' the conversion still runs.
            If VorgabeApp.AccessApplication Is Nothing Then
                WriteLog("Initialisieren geht nur über MDE!!!")
            Else
                VorgabeApp.AccessApplication.Run("OpenUtility_Initialisieren")
                If Me.ParentForm IsNot Nothing Then Me.ParentForm.Activate()
            End If

            Select Case importModule
                Case ImportOption.DebiUndKredi
                    ' Combined run: isExecuting is set before the debtor stage starts, then a
                    ' one-second wait timer polls it; once ImportEndeCallback clears it, the
                    ' creditor stage starts. If the debtor start fails, no wait timer is created.
                    Me.isExecuting = True
                    If Not Me.DebitorenAltZuNeu() Then Exit Sub
                    Me.nWaitTimer = New Timer
                    Me.nWaitTimer.Interval = 1000
                    AddHandler Me.nWaitTimer.Tick, AddressOf WaitForStart_KreditorenAltZuNeu
                    Me.nWaitTimer.Start()
                Case ImportOption.Debitoren
                    If Not Me.DebitorenAltZuNeu() Then Exit Sub
                Case ImportOption.Kreditoren
                    If Not Me.KreditorenAltZuNeu() Then Exit Sub
            End Select
        Catch ex As Exception
            ' Errors while starting are logged and the log file written here, so no exception
            ' reaches the button handler.
            WriteLog("Fehler in Import: " & ex.Message)
            WriteLog("Import mit Fehlern abgeschlossen!")
            ExportLogToFile(LOG_FILE_PATH)
        Finally
            ' The cursor is reset as soon as the start returns, even though the stored procedure
            ' may still be running.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Final step, called from ImportEndeCallback on the completion thread: fees are posted only
    ''' when debtors were part of the run, the form types of both modules are created for every
    ''' scope, then the form is activated and the log exported.
    ''' </summary>
    Private Sub InportEnde()
        If Me.nImportModule = ImportOption.DebiUndKredi OrElse Me.nImportModule = ImportOption.Debitoren Then
            ' Offene Mahngebühren buchen
            OffeneMahngebührenAusbuchen()
        End If

        WriteLog("Formulartypen für Finanzmodule werden erstellt...")
        Dim tmpFinanz As New FinanzenConnect
        tmpFinanz.Debitoren_CreateFormulartyp()
        tmpFinanz.Kreditoren_CreateFormulartyp()
        WriteLog("Formulartypen erstellen abgeschlossen.")

        ' Activate touches the window, so it is marshalled to the UI thread; the WriteLog calls
        ' around it do their own marshalling.
        Me.Invoke(New Action(AddressOf ActivateForm))
        WriteLog("Import erfolgreich abgeschlossen.")
        ExportLogToFile(LOG_FILE_PATH)
    End Sub

    Private Sub ActivateForm()
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Completion callback of BeginExecuteNonQuery: AsyncState carries the command, so
    ''' EndExecuteNonQuery can finish it and raise any SQL error here. The progress timer is stopped
    ''' and cleared first, so the final PrintImportProgress(True) neither re-arms the credit-note
    ''' flag nor queries credit notes.
    ''' </summary>
    Private Sub ImportEndeCallback(ByVal result As IAsyncResult)
        Try
            Dim nCmd As SqlCommand = CType(result.AsyncState, SqlCommand)
            Dim nCount As Integer = nCmd.EndExecuteNonQuery(result)
            If Me.nImportTimer IsNot Nothing Then
                Me.nImportTimer.Stop()
                Me.nImportTimer = Nothing
            End If
            Me.PrintImportProgress(True)
            WriteLog([Enum].GetName(GetType(ModulOption), Me.nCurrModul) & " Datensatz import beendet.")

            ' Debtor stage of a combined run: nothing more happens here. Clearing isExecuting in
            ' Finally is what lets WaitForStart_KreditorenAltZuNeu start the creditor stage; every
            ' other completion, including that creditor stage, finishes the import.
            If (Me.nImportModule = ImportOption.DebiUndKredi AndAlso Me.nCurrModul = ModulOption.Debitoren) Then
                '' Nur Fortsetzen wenn nach Start vom Kreditoren Import geschaut werden muss
            Else
                Me.InportEnde()
            End If
        Catch ex As Exception
            WriteLog("Fehler in ImportCallback: " & ex.Message)
            WriteLog("Import mit Fehlern abgeschlossen!")
            ExportLogToFile(LOG_FILE_PATH)
        Finally
            ' Also runs after an error, so a failed debtor stage of a combined run still lets the
            ' creditor stage start.
            Me.isExecuting = False
        End Try
    End Sub

    ''' <summary>
    ''' Tick handler of the wait timer; it stops the timer before calling KreditorenAltZuNeu, so the
    ''' creditor stage starts only once. The returned flag is ignored, and a failed start is only
    ''' logged there.
    ''' </summary>
    Private Sub WaitForStart_KreditorenAltZuNeu()
        If Not Me.isExecuting Then
            Me.nWaitTimer.Stop()
            Me.KreditorenAltZuNeu()
        End If
    End Sub

#Region "Finanzen"
    ''' <summary>
    ''' Loads the finance assembly by full name and file path through ClassLoader and keeps an
    ''' instance of its InteropStart type; the calls below are late-bound on Object, so a missing
    ''' method fails only at run time.
    ''' </summary>
    Public Class FinanzenConnect
        Private _FinanzStart As Object

        Public Sub New()
            Dim nLoader As New ClassLoader("Quatero.FiBu.Access, Version=1.0.0.0, Culture=neutral, PublicKeyToken=11bcd2f7771e5687", "C:\quatero.net\DLLs\Quatero.FiBu.Access.dll", "Quatero.FiBu.Access.InteropStart")
            Me._FinanzStart = nLoader.GetInctance()
        End Sub

        Public Sub Debitoren_CreateFormulartyp()
            _FinanzStart.Debitoren_CreateFormulartyp()
        End Sub

        Public Sub Kreditoren_CreateFormulartyp()
            _FinanzStart.Kreditoren_CreateFormulartyp()
        End Sub
    End Class
#End Region

#Region "Debitoren"
    ''' <summary>
    ''' Starts the debtor stage: counts the source rows for the progress lines, then runs
    ''' Debitoren_AlteDatenZuNeu asynchronously with InfoMessage attached to its connection. True
    ''' means the command was started, not that it finished; the end arrives in ImportEndeCallback.
    ''' </summary>
    Private Function DebitorenAltZuNeu() As Boolean
        Try
            WriteLog("Debitoren Datensatz import gestartet.")
            ' This empty line is the line the first progress update overwrites.
            WriteLog("")
            nCurrModul = ModulOption.Debitoren
            nCountImportSätze = DbConnect.SqlConnector.DCount("RechNr", "Auftrag_Debitoren", "")
            nCountImportGsVerbSätze = DbConnect.SqlConnector.DCount("RechnungNr", "Auftrag_Debitoren_Gutschrift_Rechnung", "")

            nCmd = Nothing

            Dim nComDebiAltZuNeu As SqlCommand = DbConnect.SqlConnector.CreateSqlCommand()
            nComDebiAltZuNeu.CommandType = CommandType.StoredProcedure
            nComDebiAltZuNeu.CommandText = "Debitoren_AlteDatenZuNeu"
            AddHandler nComDebiAltZuNeu.Connection.InfoMessage, AddressOf InfoMessage

            ' isExecuting is set before BeginExecuteNonQuery so the callback, which clears it,
            ' cannot complete before the flag is set.
            Me.isExecuting = True
            Dim nAsyncCallback As AsyncCallback = AddressOf ImportEndeCallback
            nComDebiAltZuNeu.BeginExecuteNonQuery(nAsyncCallback, nComDebiAltZuNeu)

            Me.nImportTimer = New Timer
            ' A 1 ms interval makes the first tick come almost at once; PrintImportProgress then
            ' stretches the interval to 2000 ms.
            Me.nImportTimer.Interval = 1
            AddHandler Me.nImportTimer.Tick, AddressOf ImportProgress_Tick
            Me.nImportTimer.Start()

            Return True
        Catch ex As Exception
            WriteLog("Fehler bei DebitorenAltZuNeu: " & ex.Message)
            ' Clearing the flag keeps FormClosing from warning about a run that never started.
            Me.isExecuting = False
            Return False
        End Try
    End Function
#End Region

#Region "Kreditoren"
    ''' <summary>
    ''' Creditor counterpart of DebitorenAltZuNeu with the Kreditoren tables and procedure; in a
    ''' combined run WaitForStart_KreditorenAltZuNeu starts it, and its callback calls InportEnde.
    ''' </summary>
    Private Function KreditorenAltZuNeu() As Boolean
        Try
            WriteLog("Kreditoren Datensatz import gestartet.")
            WriteLog("")
            nCurrModul = ModulOption.Kreditoren
            nCountImportSätze = DbConnect.SqlConnector.DCount("RechNr", "Auftrag_Kreditoren", "")
            nCountImportGsVerbSätze = DbConnect.SqlConnector.DCount("RechnungNr", "Auftrag_Kreditoren_Gutschrift_Rechnung", "")
            nCmd = Nothing

            Dim nComKrediAltZuNeu As SqlCommand = DbConnect.SqlConnector.CreateSqlCommand()
            nComKrediAltZuNeu.CommandType = CommandType.StoredProcedure
            nComKrediAltZuNeu.CommandText = "Kreditoren_AlteDatenZuNeu"
            AddHandler nComKrediAltZuNeu.Connection.InfoMessage, AddressOf InfoMessage

            Me.isExecuting = True
            Dim nAsyncCallback As AsyncCallback = AddressOf ImportEndeCallback
            nComKrediAltZuNeu.BeginExecuteNonQuery(nAsyncCallback, nComKrediAltZuNeu)

            Me.nImportTimer = New Timer
            Me.nImportTimer.Interval = 1
            AddHandler Me.nImportTimer.Tick, AddressOf ImportProgress_Tick
            Me.nImportTimer.Start()

            Return True
        Catch ex As Exception
            WriteLog("Fehler bei KreditorenAltZuNeu: " & ex.Message)
            Me.isExecuting = False
            Return False
        End Try
    End Function
#End Region

#Region "Import Ausgabe"
    ''' <summary>
    ''' Declared without parameters, which VB's relaxed delegate conversion accepts for the Tick
    ''' handler.
    ''' </summary>
    Private Sub ImportProgress_Tick()
        Me.PrintImportProgress()
    End Sub

    ''' <summary>
    ''' Replaces the last log line with the target invoice count against the source total; for
    ''' example, 320 rows in DebiVerw_Rechnungen against 500 counted in Auftrag_Debitoren gives '
    ''' 320 von 500 Debitoren Sätzen verarbeitet.' Once the counts are equal, a second query
    ''' replaces that line again with the credit-note booking count.
    ''' </summary>
    Private Sub PrintImportProgress(Optional ByVal EndeAufruf As Boolean = False)
        ' While the timer exists, each call re-arms the credit-note flag, so the credit-note line
        ' is rewritten on every tick after the invoice count has reached its total.
        If Me.nImportTimer IsNot Nothing Then
            Me.nGsMeldungGeschrieben = False
            Me.nImportTimer.Interval = 2000
        End If

        ' The count command uses a connection from GetSqlConNeu rather than the command running
        ' the stored procedure, and is reused across the ticks of one stage.
        If Me.nCmd Is Nothing Then
            Me.nCmd = New SqlCommand("", DbConnect.SqlConnector.GetSqlConNeu)
        End If
        Dim nRowCount As Integer
        If Me.nCurrModul = ModulOption.Debitoren Then
            Me.nCmd.CommandText = "SELECT COUNT(*) FROM DebiVerw_Rechnungen"
            nRowCount = CInt(Me.nCmd.ExecuteScalar())
            OverWriteLastLog(" " & CStr(nRowCount) & " von " & CStr(Me.nCountImportSätze) & " Debitoren Sätzen verarbeitet.")
            If Not EndeAufruf AndAlso Not Me.nGsMeldungGeschrieben AndAlso nRowCount = Me.nCountImportSätze Then
                Me.nCmd.CommandText = "SELECT COUNT(*) FROM DebiVerw_VerbuchteGutschriften"
                nRowCount = CInt(Me.nCmd.ExecuteScalar())
                OverWriteLastLog(" " & CStr(nRowCount) & " von " & CStr(Me.nCountImportGsVerbSätze) & " Debitorgutschriftverbuchungen verarbeitet.")
                Me.nGsMeldungGeschrieben = True
            End If
        ElseIf Me.nCurrModul = ModulOption.Kreditoren Then
            Me.nCmd.CommandText = "SELECT COUNT(*) FROM KrediVerw_Rechnungen"
            nRowCount = CInt(Me.nCmd.ExecuteScalar())
            OverWriteLastLog(" " & CStr(nRowCount) & " von " & CStr(Me.nCountImportSätze) & " Kreditoren Sätzen verarbeitet.")
            If Not EndeAufruf AndAlso Not Me.nGsMeldungGeschrieben AndAlso nRowCount = Me.nCountImportSätze Then
                Me.nCmd.CommandText = "SELECT COUNT(*) FROM KrediVerw_VerbuchteGutschriften"
                nRowCount = CInt(Me.nCmd.ExecuteScalar())
                OverWriteLastLog(" " & CStr(nRowCount) & " von " & CStr(Me.nCountImportGsVerbSätze) & " Kreditorgutschriftverbuchungen verarbeitet.")
                Me.nGsMeldungGeschrieben = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Receives the server messages sent on the import connection while the procedure runs. Entries
    ''' numbered above zero are logged as errors with their line, and number 0, such as PRINT
    ''' output, as plain messages, each framed by blank lines; the trailing blank becomes the line
    ''' the next progress update overwrites.
    ''' </summary>
    Private Sub InfoMessage(ByVal sender As Object, ByVal e As SqlInfoMessageEventArgs)
        Dim nErr As SqlError
        For Each nErr In e.Errors
            If nErr.Number > 0 Then
                WriteLog("")
                WriteLog("Fehler " & CStr(nErr.Number) & " in Zeile " & CStr(nErr.LineNumber) & ": " & nErr.Message)
                WriteLog("")
                WriteLog("")
            Else
                WriteLog("")
                WriteLog("Meldung in Zeile " & CStr(nErr.LineNumber) & ": " & nErr.Message)
                WriteLog("")
                WriteLog("")
            End If
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Runs DebiKredi_Umstellen with the target version, 12 from Import and 10 from Zurück; on
    ''' failure it logs and returns False so the caller stops before touching data. After success
    ''' the three module settings are read back and logged.
    ''' </summary>
    Private Function VersionSetzen(ByVal VersionNr As Integer) As Boolean
        WriteLog("Finanzmodule werden auf Version " & CStr(VersionNr) & " gesetzt.")
        Try
            Dim nCmd As SqlCommand = DbConnect.SqlConnector.CreateSqlCommand()
            nCmd.CommandType = CommandType.StoredProcedure
            nCmd.CommandText = "DebiKredi_Umstellen"
            nCmd.Parameters.AddWithValue("@Version", VersionNr)
            nCmd.ExecuteNonQuery()
        Catch ex As Exception
            WriteLog("Fehler bei VersionSetzen: " & ex.Message)
            Return False
        End Try
        WriteLog("Finanzmodule Version gesetzt.")
        WriteLog("Debitoren: " & VorgabeDouble.GetVorgabewert("EvrovanModul_Debitoren", -1))
        WriteLog("Kreditoren: " & VorgabeDouble.GetVorgabewert("EvrovanModul_Kreditoren", -1))
        WriteLog("Kontoüberw: " & VorgabeDouble.GetVorgabewert("EvrovanModul_Kontoüberwachung", -1))
        WriteLog("")
        Return True
    End Function

    ''' <summary>
    ''' Writes one fixed version value into the six script entries for debtors, creditors, cash book
    ''' and the new views; a failure is logged and makes Import stop.
    ''' </summary>
    Private Function VersionSqlScriptsTabelleZurücksetzen() As Boolean
        Try
            DbConnect.SqlConnector.RunSql("UPDATE System_SQLScriptVersionen SET Version=11.0001 WHERE  (ScriptName='SQLDebitoren_Tabellen' OR ScriptName='SQLDebitoren_StoredProcs'  OR ScriptName='SQLKreditoren_Tabellen' OR ScriptName='SQLKreditoren_StoredProcs'  OR ScriptName='SQLKassenbuch_StoredProcs' OR ScriptName='SQLDebiKrediNeu_ViewsAndProcs')")
        Catch ex As Exception
            WriteLog("Fehler bei VersionSqlScriptsTabelleZurücksetzen: " & ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' True only when the Yes button labelled 'Ausführen' is chosen; any other result gives False.
    ''' </summary>
    Private Function IsBestätigt() As Boolean
        If Quatero.Basis.Forms.EvrovanMsgBox.Show("Wirklich ausführen?", Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNoCustum, "Ausführen", "Abbrechen", "Bestätigung") = Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Posts open dunning fees for all debtors in three steps on one command. The filter procedure
    ''' fills the selection for this computer with the widest ranges ('%' wildcards, customer
    ''' numbers 0 to 999999999), every row of this computer is then marked, and
    ''' Debitoren_MahngebührenAusbuchen posts them with logging off. InportEnde ignores the result,
    ''' so a failure is only logged.
    ''' </summary>
    Private Function OffeneMahngebührenAusbuchen() As Boolean
        Try
            WriteLog("Debitoren Datensatzkorrektur offene Mahngebühren...")

            Dim nCom As New SqlCommand
            nCom.Connection = DbConnect.SqlConnector.GetSqlCon()
            nCom.CommandType = CommandType.StoredProcedure
            nCom.CommandText = "GetDebitoren_ZahlungGefiltert"
            nCom.Parameters.AddWithValue("@VonKdNr", 0)
            nCom.Parameters.AddWithValue("@BisKdNr", 999999999)
            nCom.Parameters.AddWithValue("@VonRechNr", "%")
            nCom.Parameters.AddWithValue("@BisRechNr", "%")
            nCom.Parameters.AddWithValue("@VonVorgNr", "%")
            nCom.Parameters.AddWithValue("@BisVorgNr", "%")
            nCom.Parameters.AddWithValue("@VonRechDatum", "01.01.1900")
            nCom.Parameters.AddWithValue("@BisRechDatum", "31.12.2999")
            nCom.Parameters.AddWithValue("@VonZahlDatum", "01.01.1900")
            nCom.Parameters.AddWithValue("@BisZahlDatum", "31.12.2999")
            nCom.Parameters.AddWithValue("@VonKonto", "%")
            nCom.Parameters.AddWithValue("@BisKonto", "%")
            nCom.Parameters.AddWithValue("@VonGegenkonto", "%")
            nCom.Parameters.AddWithValue("@BisGegenkonto", "%")
            nCom.Parameters.AddWithValue("@Bankeinzug", 0)
            nCom.Parameters.AddWithValue("@Mahnfähige", 3)
            nCom.Parameters.AddWithValue("@Fällig", 0)
            nCom.Parameters.AddWithValue("@BisFälligDatum", "31.12.2999")
            nCom.Parameters.AddWithValue("@RechnerId", DbConnect.SqlConnector.GetSqlComputerId)
            ' The filter step covers all debtors, so it gets a 600-second timeout.
            nCom.CommandTimeout = 600
            nCom.ExecuteNonQuery()

            nCom.CommandType = CommandType.Text
            nCom.CommandText = "UPDATE DebiVerw_TempAuswahlErweitert SET Auswahl=1 WHERE RechnerId=@RechnerId"
            ' The command is reused, so parameters are cleared before each step; RechnerId limits
            ' the marking to this computer's rows.
            nCom.Parameters.Clear()
            nCom.Parameters.AddWithValue("@RechnerId", DbConnect.SqlConnector.GetSqlComputerId)
            nCom.ExecuteNonQuery()


            nCom.CommandType = CommandType.StoredProcedure
            nCom.CommandText = "Debitoren_MahngebührenAusbuchen"
            nCom.Parameters.Clear()
            nCom.Parameters.AddWithValue("@RechnerId", DbConnect.SqlConnector.GetSqlComputerId)
            nCom.Parameters.AddWithValue("@Loggen", 0)
            nCom.ExecuteNonQuery()

            WriteLog("Debitoren Datensatzkorrektur offene Mahngebühren erfolgreich durchgeführt.")
            Return True
        Catch ex As Exception
            WriteLog("Fehler bei OffeneMahngebührenAusbuchen: " & ex.Message)
            Return False
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Appends the current list to the session file first, so the editor shows this run as well.
    ''' </summary>
    Private Sub btnExportEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportEditor.Click
        Dim FileName As String = LOG_FILE_PATH
        ExportLogToFile(FileName)
        Dim Proc As Process = System.Diagnostics.Process.Start("notepad", FileName)
    End Sub

    ''' <summary>
    ''' Opens the file for appending, so each export adds a block framed by a time-stamped header
    ''' and a dashed footer; the items are written as listed, including their '&gt; ' prefix.
    ''' </summary>
    Private Sub ExportLogToFile(ByVal DateiPfad As String)
        Using nTextFile As New StreamWriter(DateiPfad, True)
            nTextFile.WriteLine("--------------- " & Date.Now & " ---------------")
            For Each nItem As Object In Me.liAusgabe.Items
                nTextFile.WriteLine(nItem)
            Next
            nTextFile.WriteLine("")
            nTextFile.WriteLine("---------------------------------------------------")
            nTextFile.WriteLine("")
            nTextFile.Close()
        End Using
    End Sub

#Region "Prüfabfragen"

    ''' <summary>
    ''' The check list is rebuilt each time the tab is selected, so the counts shown are current.
    ''' </summary>
    Private Sub TabCtl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabCtl.SelectedIndexChanged
        If Me.TabCtl.SelectedTab Is Me.TabPrüfen Then
            LoadScriptCombo()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when DebiVerw_Buchungen does not exist as a user table. Otherwise it reads the
    ''' resource XML, keeps the whole CheckBefehl table for LoadScriptData and binds only the SELECT
    ''' entries to the combo.
    ''' </summary>
    Private Sub LoadScriptCombo()
        Dim KeyExist As Boolean = UtilBool.NZ(DbConnect.SqlConnector.GetOneValue("IF EXISTS (SELECT name FROM sysobjects WHERE name = 'DebiVerw_Buchungen' AND type='U') SELECT 1 ELSE SELECT 0"))
        If Not KeyExist Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim nDs As New DataSet
            nDs.ReadXml(VorgabeApp.GetRessource(m_FILENAME))
            Me.nDtCheckBefehle = nDs.Tables("CheckBefehl")
            Dim nSelect As DataRow() = Me.nDtCheckBefehle.Select("Type='SELECT'")
            ' CopyToDataTable throws when no row has Type SELECT, and the Catch passes that on.
            Dim nDtAuswahlData As DataTable = nSelect.CopyToDataTable()

            Me.cmbScriptAuswahl.DataSource = nDtAuswahlData
            Me.cmbScriptAuswahl.DisplayMember = "Text"
            Me.cmbScriptAuswahl.ValueMember = "ID"

            Dim nValues As New ArrayList
            For Each nRow As DataRow In nDtAuswahlData.Rows
                ' Runs each entry's CommandCount query and appends its value; an entry with Text X
                ' whose query returns 3 shows as 'X : 3'. The combo shows the new text because the
                ' bound rows are edited in place.
                nRow("Text") = nRow("Text") & " : " & DbConnect.SqlConnector.GetOneValue(nRow("CommandCount"))
            Next
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the chosen ID among the SELECT rows and runs its Command into the grid; the ID is
    ''' inserted as text into the filter expression. With no matching row the index access fails and
    ''' the exception goes on to the caller.
    ''' </summary>
    Private Sub LoadScriptData()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim nSelectAuswahl As DataRow() = Me.nDtCheckBefehle.Select("ID='" & Me.cmbScriptAuswahl.SelectedValue & "' AND Type='SELECT'")
            Dim nDataCommand As String = CStr(nSelectAuswahl(0)("Command"))
            Me.bs.DataSource = DbConnect.SqlConnector.GetData(nDataCommand)
            Me.grdScriptAusgabe.DataSource = Me.bs
            Me.bNavAuswahl.BindingSource = Me.bs
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmbScriptAuswahl_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbScriptAuswahl.SelectedValueChanged
        ' While the DataSource is being bound and before ValueMember is set, SelectedValue is the
        ' row view itself, whose ToString is its type name; that case is skipped so no lookup runs
        ' with it.
        If Me.cmbScriptAuswahl.SelectedValue.ToString <> "System.Data.DataRowView" Then
            LoadScriptData()
        End If
    End Sub

    ''' <summary>
    ''' An attached but empty handler keeps the grid from showing its default error dialog for cells
    ''' it cannot format or parse.
    ''' </summary>
    Private Sub grdScriptAusgabe_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdScriptAusgabe.DataError

    End Sub

    ''' <summary>
    ''' Needs ShowSatz to have run first, since both result sets are assigned only there; the grids'
    ''' tables are handed back so SaveChanges writes the edited invoice and booking rows.
    ''' </summary>
    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        If Quatero.Basis.Forms.EvrovanMsgBox.Show("Wirklich speichern?", Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNoCustum, "Speichern", "Abbrechen", "Bestätigung") = Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            Me.nSqlReRech.DataTable = CType(Me.grdRech.DataSource, DataTable)
            Me.nSqlReRech.SaveChanges()

            Me.nSqlReBuch.DataTable = CType(Me.grdBuch.DataSource, DataTable)
            Me.nSqlReBuch.SaveChanges()
        End If
    End Sub

    ''' <summary>
    ''' Enter looks up a debtor invoice number; the creditor box below does the same for creditors.
    ''' </summary>
    Private Sub txtDebiRechNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDebiRechNr.KeyDown
        If e.KeyCode = Keys.Enter Then
            ShowSatz(ModulOption.Debitoren, UtilString.NZ(Me.txtDebiRechNr.Text))
        End If
    End Sub

    Private Sub txtKrediRechNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKrediRechNr.KeyDown
        If e.KeyCode = Keys.Enter Then
            ShowSatz(ModulOption.Kreditoren, UtilString.NZ(Me.txtKrediRechNr.Text))
        End If
    End Sub

    ''' <summary>
    ''' Loads the invoice and bookings of one invoice number into editable result sets from the
    ''' Debitoren or Kreditoren tables; single quotes are doubled so the number fits a SQL literal,
    ''' so A'1 becomes 'A''1'.
    ''' </summary>
    Private Sub ShowSatz(ByVal ModulOpt As ModulOption, ByVal RechNr As String)
        Dim nRechNrSql As String = RechNr.Replace("'", "''")
        ' Debi werte anzeigen
        If ModulOpt = ModulOption.Debitoren Then
            Me.nSqlReRech = DbConnect.SqlConnector.GetDataEdit("SELECT * FROM DebiVerw_Rechnungen WHERE RechNr='" & nRechNrSql & "'")
            Me.grdRech.DataSource = Me.nSqlReRech.DataTable

            Me.nSqlReBuch = DbConnect.SqlConnector.GetDataEdit("SELECT * FROM DebiVerw_Buchungen WHERE RechNr='" & nRechNrSql & "'")
            Me.grdBuch.DataSource = Me.nSqlReBuch.DataTable
        ElseIf ModulOpt = ModulOption.Kreditoren Then
            Me.nSqlReRech = DbConnect.SqlConnector.GetDataEdit("SELECT * FROM KrediVerw_Rechnungen WHERE RechNr='" & nRechNrSql & "'")
            Me.grdRech.DataSource = Me.nSqlReRech.DataTable

            Me.nSqlReBuch = DbConnect.SqlConnector.GetDataEdit("SELECT * FROM KrediVerw_Buchungen WHERE RechNr='" & nRechNrSql & "'")
            Me.grdBuch.DataSource = Me.nSqlReBuch.DataTable
        End If
    End Sub

#End Region

#Region "ABFRAGEN"
    ''' <summary>
    ''' The query text runs through GetData and fills the grid; the message box stays hidden unless
    ''' an error, with any inner exception message, is shown in red.
    ''' </summary>
    Private Sub btnAbfrage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbfrage.Click
        If Not IsBestätigt() Then Exit Sub
        Me.txtSqlErg.ForeColor = Color.Black
        Me.txtSqlErg.Text = ""
        Me.txtSqlErg.Visible = False
        Try
            If Not UtilString.IsStringLeer(Me.txtSQLCode.Text) Then
                Dim nDt As DataTable = DbConnect.SqlConnector.GetData(Me.txtSQLCode.Text)
                Me.bsSqlErg.DataSource = nDt
                Me.grdSqlErg.DataSource = Me.bsSqlErg
                Me.bNavSqlErg.BindingSource = Me.bsSqlErg
            End If
        Catch ex As Exception
            Me.txtSqlErg.ForeColor = Color.Red
            Me.txtSqlErg.Text = ex.Message
            If ex.InnerException IsNot Nothing Then
                Me.txtSqlErg.Text &= vbCrLf & ex.InnerException.Message
            End If
            Me.txtSqlErg.Visible = True
        End Try
    End Sub
    ''' <summary>
    ''' Runs the text as a non-query and reports the count ExecuteNonQuery returns, which is -1 for
    ''' statements such as a SELECT that change no rows. Empty text only shows the cleared box.
    ''' </summary>
    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        If Not IsBestätigt() Then Exit Sub
        Me.txtSqlErg.ForeColor = Color.Black
        Me.txtSqlErg.Text = ""
        Me.txtSqlErg.Visible = True
        Try
            If Not UtilString.IsStringLeer(Me.txtSQLCode.Text) Then
                Dim nTmpCmd As SqlCommand = DbConnect.SqlConnector.CreateSqlCommand()
                nTmpCmd.CommandText = Me.txtSQLCode.Text
                Dim nRows As Integer = nTmpCmd.ExecuteNonQuery()

                Me.txtSqlErg.Text = CStr(nRows) & " Zeile(n) betroffen."
                Me.txtSqlErg.Text &= vbCrLf & "Erfolgreich abgeschlossen"
            End If
        Catch ex As Exception
            Me.txtSqlErg.ForeColor = Color.Red
            Me.txtSqlErg.Text = ex.Message
            If ex.InnerException IsNot Nothing Then
                Me.txtSqlErg.Text &= vbCrLf & ex.InnerException.Message
            End If
            Me.txtSqlErg.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' Empty handler, as for the check grid, so format errors in the result grid raise no dialog.
    ''' </summary>
    Private Sub grdSqlErg_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdSqlErg.DataError

    End Sub
#End Region

    ''' <summary>
    ''' Runs the host's StopTicker procedure when a host application object exists; DoEvents lets
    ''' pending messages run before Import continues.
    ''' </summary>
    Private Sub TickerAusschalten()
        If VorgabeApp.AccessApplication IsNot Nothing Then
            VorgabeApp.AccessApplication.Run("StopTicker")
            Application.DoEvents()
        End If
    End Sub

#Region "Log"
    ''' <summary>
    ''' UI-thread part of WriteLog: adds the line with a '&gt; ' prefix, selects it so the list
    ''' scrolls to it, and pumps messages so it shows even while the UI thread is busy with
    ''' synchronous SQL.
    ''' </summary>
    Private Sub SetLiAusgabeText(ByVal Text As String)
        Me.liAusgabe.Items.Add("> " & Text)
        Me.liAusgabe.SelectedIndex = Me.liAusgabe.Items.Count - 1
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Marshals to the UI thread with Invoke, so it also works from ImportEndeCallback; if Invoke
    ''' fails, for example after the form's handle is gone, the line is lost and only a debug
    ''' message is written.
    ''' </summary>
    Private Sub WriteLog(ByVal Text As String)
        Try
            Me.Invoke(New DelSetLiAusgabeText(AddressOf SetLiAusgabeText), Text)
        Catch ex As Exception
            Debug.Print("WriteLogFehler: " & ex.Message)
        End Try
    End Sub

    Private Sub ClearLiAusgabeItems()
        Me.liAusgabe.Items.Clear()
    End Sub

    ''' <summary>
    ''' Failures to clear the list are ignored.
    ''' </summary>
    Private Sub ClearLog()
        Try
            Me.Invoke(New DelClearLiAusgabeItems(AddressOf ClearLiAusgabeItems))
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Removes the last item and adds the new text, so a progress line replaces the one before it
    ''' instead of piling up; with an empty list RemoveAt(-1) throws, and OverWriteLastLog drops
    ''' that silently.
    ''' </summary>
    Private Sub LiAusgabeRemoveAndAllLastLine(ByVal Text As String)
        Me.liAusgabe.Items.RemoveAt(Me.liAusgabe.Items.Count - 1)
        Me.SetLiAusgabeText(Text)
    End Sub

    Private Sub OverWriteLastLog(ByVal Text As String)
        Try
            Me.Invoke(New DelLiAusgabeRemoveAndAllLastLine(AddressOf LiAusgabeRemoveAndAllLastLine), Text)
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Stage running now, unlike ImportOption, which is the requested scope.
    ''' </summary>
    Private Enum ModulOption
        Debitoren
        Kreditoren
    End Enum

    ''' <summary>
    ''' DebiUndKredi chains both stages; Zurück uses the same values for its scope.
    ''' </summary>
    Private Enum ImportOption
        DebiUndKredi
        Debitoren
        Kreditoren
    End Enum

End Class
