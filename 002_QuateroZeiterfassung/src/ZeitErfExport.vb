' Exports time bookings for the employees of one selected crew, either as delimited text built
' through a preview or as output produced by a plug-in DLL picked by a configuration file.
' Aktualisieren queries the bookings and hands the table to a background worker, which builds the
' text; its completion handler passes the text to the preview subform and sets that subform's
' ExportBln flag. Export switches to the full result set, refreshes, then pumps messages until
' that flag or the error flag is set before writing the file. CFGExport runs its own query and
' writes whatever the loaded class returns. Dates, crew, separators and paths all come from the
' settings subform.
Imports Quatero.Basis.Datentypen
Imports Quatero.Zeiterfassung.ZeitErfConnect
Imports Quatero.Basis.Registry


Public Class ZeitErfExport

    ''' <summary>
    ''' Each subform gets this form so it can call back into it; the three are placed into their
    ''' host controls on Load.
    ''' </summary>
    Private frmEinstellungen As New ZeitErfExportEinstellungen(Me)
    Private frmFeldAusw As New ZeitErfExportFeldAusw(Me)
    Private frmVorschau As New ZeitErfExportVorschau(Me)

    ''' <summary>
    ''' Set by RunWorkerCompleted when the worker ends with an error, and read and cleared by the
    ''' wait loop in Export so it can stop waiting.
    ''' </summary>
    Private blnExportError As Boolean = False
    Public Delegate Sub SetMaxProgressBar(ByVal int As Integer)
    Public Delegate Sub SetValueProgressBar()


    ''' <summary>
    ''' False limits the preview query to TOP 10 rows; Export sets it to True so the written file
    ''' holds every matching row.
    ''' </summary>
    Private Property AlleAnzeigen As Boolean = False


    ''' <summary>
    ''' DoEvents lets the subforms render before the first query runs, so the initial preview is
    ''' built right after the window appears.
    ''' </summary>
    Private Sub ZeitErfExport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SFHEinstellungen.SubForm = frmEinstellungen
        SFHFelderauswahl.SubForm = frmFeldAusw
        SFHVorschau.SubForm = frmVorschau
        Application.DoEvents()
        Aktualisieren()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Passes the same flag to the preview and field-selection subforms; the settings subform does
    ''' not receive it.
    ''' </summary>
    Public Sub CFGAktiviert(ByVal blnCFGAktiviert As Boolean)
        frmVorschau.CFGAktiviert(blnCFGAktiviert)
        frmFeldAusw.CFGAktiviert(blnCFGAktiviert)
    End Sub

    ''' <summary>
    ''' The dates are concatenated in their default string form, so SQL Server must parse that text
    ''' in CONVERT. Style 104 returns the booking date as dd.mm.yyyy text. ZA = 0 is part of every
    ''' query built here.
    ''' </summary>
    Public Sub Aktualisieren()
        Dim strSQL As String
        strSQL = ""
        If (AlleAnzeigen = True) Then
            strSQL = "SELECT ProjektNr, AdrNummer AS MitarbeiterNr, Kostenstelle, lohnart As Lohnartnummer, " & _
                "CONVERT(nvarchar(10),Buchungsdatum,104) AS Datum, " & _
                "Menge AS Stunden, LohnkostenEinzel AS Lohn FROM ZF_Personal_Zeiten WHERE BuchungsDatum >=  CONVERT(datetime,'" & _
                frmEinstellungen.DatumVon.Date & "') AND BuchungsDatum <= CONVERT(datetime,'" & _
                frmEinstellungen.DatumBis.Date & "') AND ZA = 0"
        Else
            strSQL = "SELECT TOP 10 ProjektNr, AdrNummer AS MitarbeiterNr, Kostenstelle, lohnart As Lohnartnummer, " _
            & "CONVERT(nvarchar(10),Buchungsdatum,104) AS Datum, " _
            & "Menge AS Stunden, LohnkostenEinzel AS Lohn FROM ZF_Personal_Zeiten WHERE BuchungsDatum >=  CONVERT(datetime,'" _
            & frmEinstellungen.DatumVon.Date & "') AND BuchungsDatum <= CONVERT(datetime,'" _
            & frmEinstellungen.DatumBis.Date & "') AND ZA = 0"
        End If

        ' Restricts the bookings to employees in the chosen crew. For addresses 101 and 102 the
        ' appended text is " AND (AdrNummer = 101 OR AdrNummer = 102)"; with no rows nothing is
        ' appended, so no employee filter is applied.
        Dim dtAdressen As DataTable = SqlConnector.GetData("SELECT FID_AdressNr FROM Kolonnen_Zusammenstellung WHERE FID_AdressGrp = 4 AND FID_KolonneID = " & frmEinstellungen.KolonneID)
        Dim strSQLAppend As String = ""
        For Each rowAdressen As DataRow In dtAdressen.Rows
            If strSQLAppend = "" Then
                strSQLAppend = " AND (AdrNummer = " & rowAdressen.Item("FID_AdressNr")
            Else
                strSQLAppend = strSQLAppend & " OR AdrNummer = " & rowAdressen.Item("FID_AdressNr")
            End If
        Next
        If dtAdressen.Rows.Count > 0 Then
            strSQLAppend = strSQLAppend & ")"
        End If
        strSQL = strSQL & strSQLAppend
        Dim DT As DataTable = SqlConnector.GetData(strSQL)


        ' A running worker is cancelled and messages are pumped until it stops, because
        ' RunWorkerAsync throws while the worker is still busy. A cancelled run sets neither
        ' ExportBln nor the error flag.
        If BWVorschauAnz.IsBusy Then
            BWVorschauAnz.CancelAsync()
            While BWVorschauAnz.IsBusy
                Application.DoEvents()
            End While
        End If

        frmVorschau.SetVorschauText("In Arbeit ...")
        ' Resetting the flag here keeps Export waiting until this new run completes, rather than
        ' accepting text from an earlier run.
        frmVorschau.ExportBln = False
        BWVorschauAnz.RunWorkerAsync(DT)

    End Sub

    ''' <summary>
    ''' Waits on ExportBln by pumping messages instead of blocking, because the worker's completion
    ''' handler runs on this UI thread and could not fire otherwise.
    ''' </summary>
    Public Sub Export()
        AlleAnzeigen = True
        Cursor.Current = Cursors.WaitCursor

        Aktualisieren()
        While frmVorschau.ExportBln = False
            ' An error reported by the worker ends the export without writing anything, and the
            ' flag is cleared for the next attempt.
            If blnExportError Then
                blnExportError = False
                Return
            End If
            Application.DoEvents()
        End While
        Try
            If Not IO.File.Exists(frmEinstellungen.Export_Datei) Then
                MessageBox.Show("Die Datei '" & UtilString.GetFileName(frmEinstellungen.Export_Datei) & "' ist nicht vorhanden." & vbCrLf & "Sie wird unter folgendem Pfad angelegt: " & vbCrLf & frmEinstellungen.Export_Datei, "Datei nicht vorhanden", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim streamDatei As IO.FileStream = IO.File.Create(frmEinstellungen.Export_Datei)
                streamDatei.Close()
            End If
            ' Written without an explicit encoding, unlike CFGExport, which writes with
            ' Encoding.Default.
            IO.File.WriteAllText(frmEinstellungen.Export_Datei, frmVorschau.ExportText)
            MessageBox.Show("Daten wurden erfolgreich exportiert.", "Export erfolgreich", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Daten wurden wurden nicht exportiert.", "Export fehlgeschlagen", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Nothing
        End Try
        ' Both values are reset, but the preview is not refreshed, so it keeps showing every row
        ' until the next call to Aktualisieren.
        frmVorschau.ExportBln = False
        AlleAnzeigen = False
    End Sub


    ''' <summary>
    ''' Switches the preview between the TOP 10 sample and the full row set.
    ''' </summary>
    Public Sub AlleAnzeigenAendern()
        AlleAnzeigen = Not AlleAnzeigen
        Aktualisieren()
    End Sub

    ''' <summary>
    ''' "ZeitErf_AL" must be tested before "ZeitErf" because any name with the first prefix also has
    ''' the second. For example, "ZeitErf_AL.cfg" reads from ZF_Personal_Ausloese, "ZeitErf.cfg"
    ''' reads from ZF_Personal_Zeiten, and any other name leaves strSQL empty and the method returns
    ''' without a message.
    ''' </summary>
    Public Sub CFGExport()

        Try
            Dim strSQL As String
            strSQL = ""
            If frmEinstellungen.CFGDatei.StartsWith("ZeitErf_AL") Then
                strSQL = "SELECT ZFP.ProjektNr, ZFP.AdrNummer As MitarbeiterNr, ZFP.Kostenstelle, ZFP.Lohnart As Lohnartnummer, " & _
                    "ZFP.Buchungsdatum AS Datum, ZFP.Ausloese, ISNULL(ZFA.Bezeichnung,'') AS Bezeichnung FROM ZF_Personal_Ausloese AS ZFP LEFT JOIN ZeitErf_Ausloese AS ZFA ON (ZFP.AusloeseID = ZFA.AusloeseID) WHERE BuchungsDatum >=  CONVERT(datetime,'" & _
                    frmEinstellungen.DatumVon.Date & "') AND BuchungsDatum <= CONVERT(datetime,'" & _
                    frmEinstellungen.DatumBis.Date & "')"
            ElseIf frmEinstellungen.CFGDatei.StartsWith("ZeitErf") Then
                strSQL = "SELECT ProjektNr, AdrNummer AS MitarbeiterNr, Kostenstelle, lohnart As Lohnartnummer, " & _
                    "Buchungsdatum AS Datum, " & _
                    "Menge AS Stunden, LohnkostenEinzel AS Lohn FROM ZF_Personal_Zeiten WHERE BuchungsDatum >=  CONVERT(datetime,'" & _
                    frmEinstellungen.DatumVon.Date & "') AND BuchungsDatum <= CONVERT(datetime,'" & _
                    frmEinstellungen.DatumBis.Date & "') AND ZA = 0"
            End If

            If strSQL.Equals("") Then
                Return
            End If

            ' Same crew filter as in Aktualisieren; AdrNummer is unqualified here even for the
            ' joined query.
            Dim dtAdressen As DataTable = SqlConnector.GetData("SELECT FID_AdressNr FROM Kolonnen_Zusammenstellung WHERE FID_AdressGrp = 4 AND FID_KolonneID = " & frmEinstellungen.KolonneID)
            Dim strSQLAppend As String = ""
            For Each rowAdressen As DataRow In dtAdressen.Rows
                If strSQLAppend = "" Then
                    strSQLAppend = " AND (AdrNummer = " & rowAdressen.Item("FID_AdressNr")
                Else
                    strSQLAppend = strSQLAppend & " OR AdrNummer = " & rowAdressen.Item("FID_AdressNr")
                End If
            Next
            If dtAdressen.Rows.Count > 0 Then
                strSQLAppend = strSQLAppend & ")"
            End If
            strSQL = strSQL & strSQLAppend
            Dim dtRechnungsfreigabe As DataTable = Nothing

            Dim dtBestEingang As DataTable = SqlConnector.GetData(strSQL)
            Dim dtBestEingangAlt As DataTable = Nothing

            ' Parameters for the plug-in: both dates as dd.MM.yyyy strings, the crew id, and the
            ' configuration folder with a trailing backslash under the key "CFGPath", which,
            ' unlike the others, has no "@".
            Dim ht As New System.Collections.Generic.List(Of System.Collections.Generic.KeyValuePair(Of String, System.Object))
            ht.Add(New System.Collections.Generic.KeyValuePair(Of String, System.Object)("@VonDatumSQL", frmEinstellungen.DatumVon.ToString("dd.MM.yyyy")))
            ht.Add(New System.Collections.Generic.KeyValuePair(Of String, System.Object)("@BisDatumSQL", frmEinstellungen.DatumBis.ToString("dd.MM.yyyy")))
            ht.Add(New System.Collections.Generic.KeyValuePair(Of String, Object)("@Kolonne", frmEinstellungen.KolonneID))
            ht.Add(New System.Collections.Generic.KeyValuePair(Of String, Object)("CFGPath", UtilString.MakeDirNameWithBackSlash(frmEinstellungen.CFGPath)))

            ' An empty result only asks the user; answering Yes still runs the plug-in with the
            ' empty table.
            If Not dtBestEingang.Rows.Count > 0 Then
                If MessageBox.Show("Es wurden keine Datensätze gefunden." & vbCrLf & "Möchten Sie den Export trotzdem fortsetzen?", "Keine Datensätze", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                    Return
                End If
            End If

            Dim CFGFile As String = UtilString.MakeDirNameWithBackSlash(frmEinstellungen.CFGPath) & frmEinstellungen.CFGDatei
            ' When the configuration file is missing, nothing further happens and no message is
            ' shown.
            If IO.File.Exists(CFGFile) Then

                Dim cfg As New Quatero.CFG.CFGInterpreter(CFGFile)
                ' An empty string from convert counts as success; any other text is shown as the
                ' error and the export stops.
                Dim er As String = cfg.convert()
                If Not er.Equals("") Then
                    MessageBox.Show(er, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                Else

                    Dim o As Object = Nothing
                    Dim DllPfad As String
                    ' For "ZeitErf_AL.cfg" the DLL is "zeiterf_al.dll" and the type
                    ' "Quatero.CFGDLL.ZeitErf_AL.ZeitErf_AL", taken from the text before the first
                    ' dot with its casing unchanged. The relative DLL path is resolved against the
                    ' current directory.
                    If frmEinstellungen.CFGDatei.ToLower.EndsWith(".cs") Then
                        ' For "ZeitErf.cs" this gives "zeiterf.dll".
                        DllPfad = frmEinstellungen.CFGDatei.ToLower.Replace(".cs", "") & ".dll"
                    Else
                        DllPfad = frmEinstellungen.CFGDatei.ToLower.Replace(".cfg", "") & ".dll"
                    End If

                    ' A file name without a dot makes IndexOf return -1, so Substring throws and
                    ' the outer Catch shows the message.
                    Dim strDLLMethode As String = "Quatero.CFGDLL." _
                   & frmEinstellungen.CFGDatei.Substring(0, frmEinstellungen.CFGDatei.IndexOf(".")) _
                   & "." _
                   & frmEinstellungen.CFGDatei.Substring(0, frmEinstellungen.CFGDatei.IndexOf("."))

                    ' If the type is not found, CreateInstance returns Nothing and the GetType
                    ' call that follows throws, which the outer Catch reports.
                    o = System.Reflection.Assembly.LoadFrom(DllPfad).CreateInstance(strDLLMethode)
                    ' setData receives its arguments in this order: Nothing, the queried bookings,
                    ' Nothing, and the parameter list.
                    Dim attr() = New Object() {dtRechnungsfreigabe, dtBestEingang, dtBestEingangAlt, ht}
                    Dim mi As System.Reflection.MethodInfo = o.GetType().GetMethod("setData")
                    ' Exceptions thrown inside setData arrive wrapped by reflection, which is why
                    ' the outer handler also shows the InnerException message.
                    Dim strAusgabeDatei = CStr(mi.Invoke(o, attr))

                    Cursor.Current = Cursors.WaitCursor
                    Try
                        If Not IO.File.Exists(frmEinstellungen.Export_Datei) Then
                            MessageBox.Show("Die Datei '" & UtilString.GetFileName(frmEinstellungen.Export_Datei) & "' ist nicht vorhanden." & vbCrLf & "Sie wird unter folgendem Pfad angelegt: " & vbCrLf & frmEinstellungen.Export_Datei, "Datei nicht vorhanden", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Dim streamDatei As IO.FileStream = IO.File.Create(frmEinstellungen.Export_Datei)
                            streamDatei.Close()
                        End If
                        ' Encoding.Default writes the text in the system's default code page.
                        IO.File.WriteAllText(frmEinstellungen.Export_Datei, strAusgabeDatei, System.Text.Encoding.Default)
                        MessageBox.Show("Daten wurden erfolgreich exportiert.", "Export erfolgreich", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Catch ex As Exception
                        MessageBox.Show("Daten wurden wurden nicht exportiert.", "Export fehlgeschlagen", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally
                        Cursor.Current = Nothing
                    End Try
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ""), "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Public Sub AllesSpeichern()
        frmEinstellungen.AllesSpeichern()
    End Sub

    ''' <summary>
    ''' Only the exact text "Falsch" gives False, so a column whose registry setting is missing or
    ''' holds any other value counts as selected.
    ''' </summary>
    Public Function getBooleanByRegStr(ByVal str As String) As Boolean
        Select Case str
            Case "Wahr"
                Return True
            Case "Falsch"
                Return False
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Runs on a worker thread. Each exported value is wrapped in Wertumschluss and followed by
    ''' Trennzeichen, so every line ends with a separator. With a quote and ";" the header reads
    ''' "ProjektNr";"MitarbeiterNr"; and so on.
    ''' </summary>
    Private Sub BWVorschauAnz_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWVorschauAnz.DoWork
        Try
            Dim sBuilder As New System.Text.StringBuilder

            Dim dt As DataTable = TryCast(e.Argument, DataTable)
            ' The header applies the same per-column registry check as the data rows so that
            ' column names line up with the values.
            If frmEinstellungen.Spaltenbez = True Then
                Dim sbColumn As New System.Text.StringBuilder
                For Each spDC As DataColumn In dt.Columns
                    If BWVorschauAnz.CancellationPending Then
                        e.Cancel = True
                        Return
                    End If
                    If getBooleanByRegStr(RegistryStr.GetSetting(RegistrySection.ZeitenExport, ("ZeitenExportieren_" & spDC.ColumnName))) = True Then
                        sbColumn.Append(frmEinstellungen.Wertumschluss & spDC.ColumnName & frmEinstellungen.Wertumschluss & frmEinstellungen.Trennzeichen)
                    End If
                Next
                sBuilder.AppendLine(sbColumn.ToString)
            End If

            Dim invokeInt As New SetMaxProgressBar(AddressOf MaxProgressBar)
            Dim InvokeVoid As New SetValueProgressBar(AddressOf ValueProgressBar)
            ' Invoke runs the progress-bar updates synchronously on the UI thread, because the
            ' preview's controls cannot be touched from the worker thread.
            MyBase.Invoke(invokeInt, New Object() {dt.Rows.Count})
            For Each spDR As DataRow In dt.Rows
                ' Cancellation is checked per row and per column so Aktualisieren's wait loop ends
                ' soon after CancelAsync.
                If BWVorschauAnz.CancellationPending Then
                    e.Cancel = True
                    Return
                End If
                Dim spsbRow As New System.Text.StringBuilder
                For Each dc As DataColumn In dt.Columns
                    If BWVorschauAnz.CancellationPending Then
                        e.Cancel = True
                        Return
                    End If
                    Dim blnChecked As Boolean = getBooleanByRegStr(RegistryStr.GetSetting(RegistrySection.ZeitenExport, ("ZeitenExportieren_" & dc.ColumnName)))
                    If blnChecked Then
                        spsbRow.Append(frmEinstellungen.Wertumschluss)
                        ' Values are appended in their default text form; a database null appends
                        ' nothing.
                        spsbRow.Append(spDR.Item(dc.ColumnName))
                        spsbRow.Append(frmEinstellungen.Wertumschluss)
                        spsbRow.Append(frmEinstellungen.Trennzeichen)
                    End If
                Next
                MyBase.Invoke(InvokeVoid)
                sBuilder.AppendLine(spsbRow.ToString)
            Next
            If BWVorschauAnz.CancellationPending Then
                e.Cancel = True
                Return
            End If
            e.Result = sBuilder.ToString

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub MaxProgressBar(ByVal int As Integer)
        frmVorschau.setMaxTSPB(int)
    End Sub

    Private Sub ValueProgressBar()
        frmVorschau.plusOneTSPB()
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. Only a run that neither failed nor was cancelled publishes its text
    ''' and sets ExportBln; an error sets blnExportError, and a cancellation changes neither flag.
    ''' </summary>
    Private Sub BWVorschauAnz_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWVorschauAnz.RunWorkerCompleted
        If IsNothing(e.Error) And Not e.Cancelled Then
            frmVorschau.SetVorschauText(TryCast(e.Result, String))
            frmVorschau.ExportBln = True
        Else
            If Not IsNothing(e.Error) Then
                blnExportError = True
            End If
        End If
    End Sub

End Class
