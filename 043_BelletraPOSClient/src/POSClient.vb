' Watches a folder for files whose names start with POS_ and turns each one into a command for a
' customer display, a cash drawer or a receipt printer. A timer calls checkForNewFiles. It queues
' matching paths in sorted order, waits until each file is free, reads it, passes the command to
' ParseAndExecute and then deletes the file. Settings are kept in an XML file beside the program;
' LoadConfig copies them into the form's controls and SaveConfig copies them back. The form
' normally runs hidden in the tray: minimzeToTray reopens the display and starts the timer, and
' the settings menu stops the timer again.
Imports Belletra.POS
Imports System.IO
Imports System.Text
Public Class POSClient
    ''' <summary>
    ''' Settings read from and written to POSClientConfig.xml; the Config property replaces this
    ''' with defaults if it is ever set to Nothing.
    ''' </summary>
    Private objConfig As New POSSetting
    ''' <summary>
    ''' Queue of file paths waiting to be processed; index 0 is always the file being handled.
    ''' </summary>
    Private lstFiles As New List(Of String)
    ''' <summary>
    ''' Display connection used by ParseAndExecute; initDisplay creates a new one each time the form
    ''' goes to the tray.
    ''' </summary>
    Private objDisp As DisplayLowLevel

    Public Property ImportFiles As List(Of String)
        Get
            ' A queue set to Nothing is replaced by an empty list, so checkForNewFiles can call
            ' Add and Count without a null check.
            If lstFiles Is Nothing Then lstFiles = New List(Of String)
            Return lstFiles
        End Get
        Set(value As List(Of String))
            lstFiles = value
        End Set
    End Property

    Private Property Config As POSSetting
        Get
            If objConfig Is Nothing Then objConfig = New POSSetting
            Return objConfig
        End Get
        Set(value As POSSetting)
            objConfig = value
        End Set
    End Property

    ''' <summary>
    ''' The first LoadConfig reads the XML while the combo boxes are still empty, so their
    ''' SelectedItem cannot match yet. The second call, after the lists are filled, reselects the
    ''' stored types without reading the file again.
    ''' </summary>
    Private Sub POSClient_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadConfig(False)
        LoadComPorts()
        LoadDisplayTypen()
        loadBonDruckerTypen()
        LoadConfig(True)
        ' Startup ends hidden in the tray with the display open and the timer running.
        minimzeToTray()
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Stopping the timer stops the interval from running while a batch is processed, and a
        ' batch can sleep for seconds. The next scan therefore starts a full interval after this
        ' one ends.
        Timer1.Stop()
        checkForNewFiles()
        Timer1.Start()
    End Sub

    Private Sub initDisplay()
        ' The port and type come from the saved Config, not from the form's controls, so unsaved
        ' edits do not affect the live display.
        objDisp = New DisplayLowLevel(Config.KassenDisplay_Port, Config.KassenDisplayTyp, Application.StartupPath & "\LOG_POSClient.txt")
        objDisp.Löschen()
    End Sub

    Private Sub checkForNewFiles()
        ' An empty or missing import folder skips the scan, but any files already queued are still
        ' processed below.
        If Config.ImportFolder <> "" AndAlso IO.Directory.Exists(Config.ImportFolder) Then
            Dim strFiles As String() = IO.Directory.GetFiles(Config.ImportFolder)
            ' Sorting by full path makes files run in name order, so a sender can set the order
            ' with its file names.
            Array.Sort(strFiles)
            For I = 0 To strFiles.Count - 1
                ' ImportFolder ends with "\" (SaveConfig appends it), so Replace leaves only the
                ' file name. The prefix test is case-insensitive because of ToUpper; the path is queued
                ' as found, since a file system may tell the cases apart.
                If strFiles(I).Replace(Config.ImportFolder, "").ToUpper.Substring(0, 4) = "POS_" Then
                    'Neue Datei gefunden!
                    ImportFiles.Add(strFiles(I))
                End If
            Next
        End If

        ' counter counts waited milliseconds; it goes up by 100 for each 100 ms sleep, which gives
        ' at most 30 checks.
        Dim counter As Integer
        While ImportFiles.Count > 0
            Dim strCodes As String()
            counter = 0
            'Warte bis maximal 3 Sekunden geschrieben wird
            While FileInUse(ImportFiles(0)) And counter < 3000
                counter += 100
                System.Threading.Thread.Sleep(100)
            End While

            ' Reaching 3000 means the file was still locked after 3 seconds. It is treated as
            ' incomplete, deleted if possible, and dropped without being run.
            If counter >= 3000 Then
                Try
                    Try
                        'Datei ist nach 3 Sekunden immer noch in Benutzung, Unvollständig und Löschen?
                        IO.File.Delete(ImportFiles(0))
                    Catch ex As Exception
                        Log.Write(Application.StartupPath & "\LOG_POSClient.txt", "Löschen fehlgeschlagen - File in Use: " & ex.Message, FileMode.Append)
                    End Try
                    'Trotzdem aus Queue nehmen
                    ImportFiles.RemoveAt(0)

                Catch ex As Exception
                    Log.Write(Application.StartupPath & "\LOG_POSClient.txt", "File in Use: " & ex.Message, FileMode.Append)
                End Try

            Else

                'Datei exisitert und kann bearbeitet werden
                strCodes = System.IO.File.ReadAllLines(ImportFiles(0), System.Text.Encoding.UTF7)
                ' An empty file runs no command but is still deleted and dequeued below.
                If strCodes.Count > 0 Then
                    'Parse die Files
                    If strCodes(0) = "BONDRUCKEN" Or strCodes(0) = "BONDRUCKEN-NOCUT" Then
                        'Zusammenbauen
                        strCodes = System.IO.File.ReadAllLines(ImportFiles(0), System.Text.Encoding.UTF7)
                        'Alle Befehle zusammenfügen
                        Dim strBonBefehl As String
                        ' The first line keeps its BONDRUCKEN or BONDRUCKEN-NOCUT prefix with no
                        ' line break, and every later line gets vbNewLine. For example, the lines
                        ' BONDRUCKEN, A, B become "BONDRUCKENA" & vbNewLine & "B" & vbNewLine, and
                        ' ParseAndExecute then cuts the prefix off.
                        strBonBefehl = strCodes(0)
                        For Idx As Integer = 1 To strCodes.Count - 1
                            strBonBefehl = strBonBefehl & strCodes(Idx) & vbNewLine
                        Next

                        ParseAndExecute((strBonBefehl))

                    Else

                        ' For any other file only the first line is used as the command; later
                        ' lines are ignored.
                        ParseAndExecute((strCodes(0)))

                    End If

                End If

                ' The file is deleted whether or not the command worked, because ParseAndExecute
                ' catches and logs its own errors.
                Try
                    System.IO.File.Delete(ImportFiles(0))

                Catch ex As Exception
                    'Bei Dateisystem Problemen Es immer noch 4x probieren
                    System.Threading.Thread.Sleep(100)
                    ' Up to four more attempts, 100 ms apart. Setting Idx to 10 ends the loop as
                    ' soon as the file no longer exists.
                    For Idx As Integer = 1 To 4
                        Try
                            System.IO.File.Delete(ImportFiles(0))
                        Catch
                        End Try

                        If System.IO.File.Exists(ImportFiles(0)) Then
                            System.Threading.Thread.Sleep(100)
                        Else
                            Idx = 10
                        End If
                    Next
                    ' The first failure is logged even if one of the retries later succeeded.
                    Log.Write(Application.StartupPath & "\LOG_POSClient.txt", "Fehler beim Löschen: " & ex.Message, FileMode.Append)
                End Try

                ' The path is dequeued even if deletion failed. A file that still exists is queued
                ' again on the next scan.
                ImportFiles.RemoveAt(0)
            End If
        End While
    End Sub

    Private Sub ParseAndExecute(strCommand As String)
        Try
            ' The command words are matched case-insensitively through ToUpper, while the text
            ' passed on keeps its original case.
            If strCommand.ToUpper = "LOESCHEN" Then
                'Display Löschen
                objDisp.Löschen()

            ElseIf strCommand.ToUpper = "SESAM OEFFNE DICH" Then
                'Kasse öffnen
                If check_KasseAufUeberProg.Checked Then
                    ' The batch path and checkbox are read from the form's controls here, while
                    ' the serial port below comes from Config.
                    CashDrawer.OpenCashDrawerViaBatch(txt_KasseAufProgPfad.Text, Application.StartupPath & "\LOG_POSClient.txt", CashDrawer.CashOpenReason.Unknown)
                Else
                    CashDrawer.OpenCashDrawer(Config.CashDrawer_port, Application.StartupPath & "\LOG_POSClient.txt", CashDrawer.CashOpenReason.Unknown)
                End If
            ElseIf Microsoft.VisualBasic.Left(strCommand.ToUpper, Len("BONDRUCKEN-NOCUT")) = "BONDRUCKEN-NOCUT" Then
                ' The prefix length is removed from the start, so the receipt text is everything
                ' after the 16-character prefix. The cut flag is always False on this path.
                BonDruck.BonDrucken(strCommand.Substring(Len("BONDRUCKEN-NOCUT"), strCommand.Length - Len("BONDRUCKEN-NOCUT")), Config.BondruckerAnschluss, False, Application.StartupPath & "\LOG_POSClient_Bon.txt", Config.BonDruckerTyp)

            ElseIf Microsoft.VisualBasic.Left(strCommand.ToUpper, Len("BONDRUCKEN")) = "BONDRUCKEN" Then
                'Bondrucken
                BonDruck.BonDrucken(strCommand.Substring(Len("BONDRUCKEN"), strCommand.Length - Len("BONDRUCKEN")), Config.BondruckerAnschluss, Config.BondruckerSchneidet, Application.StartupPath & "\LOG_POSClient_Bon.txt", Config.BonDruckerTyp)

            ElseIf strCommand = "" Then
                'Leere Zeile anzeigen
                objDisp.Schreibe(vbNewLine, False, 100)
            Else

                ' Any command that is not a keyword is shown as display text.
                objDisp.Schreibe(strCommand, True, 100)
            End If
        Catch ex As Exception
            ' All exceptions are logged and swallowed, so one bad command never stops the queue in
            ' checkForNewFiles.
            Log.Write(Application.StartupPath & "\LOG_POSClient.txt", "Allgemeiner Fehler: " & ex.Message, FileMode.Append)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the file exists and cannot be opened read-write with an exclusive
    ''' lock, meaning another process still has it open. A missing file counts as not in use.
    ''' </summary>
    Public Function FileInUse(ByVal sFile As String) As Boolean

        If (System.IO.File.Exists(sFile) = True) Then
            Try
                Dim iFilenumber As Short = FreeFile()
                ' LockReadWrite refuses other readers and writers, so opening fails while the
                ' writer still holds the file; the handle is closed again straight away.
                FileOpen(iFilenumber, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                FileClose(iFilenumber)
            Catch
                Return True
            End Try
        End If

        Return False
    End Function

    ''' <summary>
    ''' With OnlySetGUID True the XML file is not read, and the controls are only filled again from
    ''' the Config already in memory.
    ''' </summary>
    Private Sub LoadConfig(OnlySetGUID As Boolean)

        If Not OnlySetGUID Then
            If System.IO.File.Exists(Application.StartupPath & "\POSClientConfig.xml") Then
                Config = DirectCast(New clsXML().XMLDeserialize(Application.StartupPath & "\POSClientConfig.xml", Config.GetType), POSSetting)
            Else
                ' When no config file exists, the current defaults are written so that a file
                ' exists on the next start.
                Call New clsXML().XMLSerialize(Config, Application.StartupPath & "\POSClientConfig.xml")
            End If
        End If

        txt_ImportPath.Text = Config.ImportFolder
        cmb_Display_Port.Text = Config.KassenDisplay_Port
        cmb_KassenöffnerPort.Text = Config.CashDrawer_port
        ' SelectedItem is set from the enum name, so it matches only when that name is already in
        ' the combo list.
        cmb_DisplayTyp.SelectedItem = Config.KassenDisplayTyp.ToString
        txt_UpdateIntervall.Text = Config.UpdateIntervall
        txt_KasseAufProgPfad.Text = Config.DateipfadKasseOpen
        check_KasseAufUeberProg.Checked = Config.KasseAufUeberBatch

        txt_BondruckerAnschluss.Text = Config.BondruckerAnschluss
        check_BondruckerSchneidet.Checked = Config.BondruckerSchneidet
        cmb_DruckerTyp.SelectedItem = Config.BonDruckerTyp.ToString
    End Sub

    Private Sub SaveConfig()
        Config.CashDrawer_port = cmb_KassenöffnerPort.Text
        Config.KassenDisplay_Port = cmb_Display_Port.Text
        If txt_ImportPath.Text <> "" Then
            ' The path is checked for a trailing backslash, which checkForNewFiles relies on to
            ' cut the folder from each path. For example, C:\Import becomes C:\Import\.
            If Mid(Trim(txt_ImportPath.Text), Trim(txt_ImportPath.Text).Length, 1) <> "\" Then
                txt_ImportPath.Text = txt_ImportPath.Text & "\"
            End If
        End If
        Config.ImportFolder = txt_ImportPath.Text
        Config.KassenDisplayTyp = getDisplayTyp(cmb_DisplayTyp.Text)
        If txt_UpdateIntervall.Text = "" Then
            ' An empty interval box saves 1000 ms. The new interval takes effect only when
            ' minimzeToTray next starts the timer.
            Config.UpdateIntervall = 1000
        Else
            Config.UpdateIntervall = CInt(txt_UpdateIntervall.Text)
        End If
        Config.KasseAufUeberBatch = check_KasseAufUeberProg.Checked
        Config.DateipfadKasseOpen = txt_KasseAufProgPfad.Text
        Config.BondruckerAnschluss = txt_BondruckerAnschluss.Text
        Config.BondruckerSchneidet = check_BondruckerSchneidet.Checked
        Config.BonDruckerTyp = getBondruckerTyp(cmb_DruckerTyp.Text)

        ' The settings are written to disk straight away; the running display keeps its old port
        ' and type until initDisplay runs again.
        Call New clsXML().XMLSerialize(Config, Application.StartupPath & "\POSClientConfig.xml")

    End Sub

    ''' <summary>
    ''' Closing the window hides it in the tray instead. The process ends only through the Beenden
    ''' menu item.
    ''' </summary>
    Private Sub POSClient_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        minimzeToTray()
        e.Cancel = True
    End Sub

    Private Sub minimzeToTray()
        ' A new display connection is opened every time the form is hidden, so port or type
        ' changes saved in the settings window apply from here on.
        initDisplay()
        Me.WindowState = FormWindowState.Minimized
        Me.Visible = False
        Me.ShowInTaskbar = False
        ' The saved interval is applied here, and polling resumes after the settings window has
        ' stopped it.
        Timer1.Interval = CInt(Config.UpdateIntervall)
        Timer1.Start()
        TryIcon.Visible = True

    End Sub

    Private Sub cmd_LoadComPorts_Click(sender As System.Object, e As System.EventArgs) Handles cmd_LoadComPorts.Click
        LoadComPorts()
    End Sub

    Private Sub LoadComPorts()

        cmb_Display_Port.Items.Clear()
        cmb_KassenöffnerPort.Items.Clear()

        ' Both port lists get the same port names, so the display and the cash drawer can be put
        ' on any port that was found.
        cmb_Display_Port.Items.AddRange(SerialPortClient.getCOMPorts)
        cmb_KassenöffnerPort.Items.AddRange(SerialPortClient.getCOMPorts)


    End Sub

    Private Sub LoadDisplayTypen()
        cmb_DisplayTyp.Items.Clear()

        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.DP188U.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.DP388.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.DP560U.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.DP720U.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.DP780LU5.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.DP780PU.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.DP780SU.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.DP780U5.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.DP780U67110.ToString)

        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.LD200.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.LD95.ToString)

        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.LD100BT100.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.LD100BT200.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.LD100LCD20.ToString)

        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.LD110B12.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.LD180K200.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.LD232.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.LD2XX.ToString)

        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.LD95R.ToString)
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.LD95R2.ToString)

        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.LRS300LRS10S12CR.ToString)

        ' NODISPLAY is also what getDisplayTyp returns for text it does not recognise.
        cmb_DisplayTyp.Items.Add(SerialPortClient.KassenDisplayConfig.NODISPLAY.ToString)
    End Sub

    Private Sub loadBonDruckerTypen()
        ' The names added here must match the Case labels in getBondruckerTyp, or a selection
        ' falls back to EPSON.
        cmb_DruckerTyp.Items.Clear()
        cmb_DruckerTyp.Items.Add(BonDruck.DruckerTyp.EPSON.ToString)
        cmb_DruckerTyp.Items.Add(BonDruck.DruckerTyp.EPSON_TM88IV.ToString)
        cmb_DruckerTyp.Items.Add(BonDruck.DruckerTyp.EPSON_TM88V.ToString)
        cmb_DruckerTyp.Items.Add(BonDruck.DruckerTyp.STAR.ToString)


    End Sub

    Private Sub TryIcon_Click(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TryIcon.Click
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuTray.Show()
        End If
    End Sub

    Private Sub EinstellungenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EinstellungenToolStripMenuItem.Click

        ' Polling stays stopped while the settings window is open, until minimzeToTray runs again
        ' when the window is closed.
        Timer1.Stop()

        Me.ShowInTaskbar = True
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.BringToFront()

    End Sub

    Private Sub BeendenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Try
            ' Any error while closing the display is ignored so that End always runs.
            objDisp.closeConnection()
        Catch
        End Try

        End
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        LoadConfig(False)
    End Sub

    Private Sub cmd_SaveSettings_Click(sender As System.Object, e As System.EventArgs) Handles cmd_SaveSettings.Click
        SaveConfig()
    End Sub


    ''' <summary>
    ''' Tests the display with the unsaved port and type from the form. The live connection is
    ''' closed first so the port is free, and it is reopened only by the next initDisplay.
    ''' </summary>
    Private Sub cmd_CheckDisplay_Click(sender As System.Object, e As System.EventArgs) Handles cmd_CheckDisplay.Click
        Dim sOutput As String = InputBox("Welcher Text soll ausgegeben werden?", , "Herzlich Willkommen")
        If sOutput = "" Then sOutput = "Herzlich Willkommen"

        objDisp.closeConnection()
        ' Each result from the test steps below should appear on the display, so the text box
        ' value can be compared with what is shown.
        Dim objTestDisp As DisplayLowLevel = New DisplayLowLevel(cmb_Display_Port.Text, getDisplayTyp(cmb_DisplayTyp.Text), Application.StartupPath & "\LOG_POSClient.txt")
        objTestDisp.Löschen()
        objTestDisp.Schreibe(sOutput, True, 100)
        objTestDisp.Schreibe(vbNewLine, False, 100)
        objTestDisp.Schreibe("", False, 100)
        objTestDisp.Löschen()
        objTestDisp.Schreibe(sOutput, True, 100)

        objTestDisp.closeConnection()
        objTestDisp = Nothing
    End Sub

    ''' <summary>
    ''' Callers pass cmb_DisplayTyp.Text, which is also what the Select Case reads. It matches exact
    ''' enum names, and any other text, including empty, gives NODISPLAY.
    ''' </summary>
    Private Function getDisplayTyp(Typ As String) As SerialPortClient.KassenDisplayConfig
        Select Case cmb_DisplayTyp.Text
            Case SerialPortClient.KassenDisplayConfig.LRS300LRS10S12CR.ToString
                Return SerialPortClient.KassenDisplayConfig.LRS300LRS10S12CR
            Case SerialPortClient.KassenDisplayConfig.DP188U.ToString
                Return SerialPortClient.KassenDisplayConfig.DP188U
            Case SerialPortClient.KassenDisplayConfig.DP388.ToString
                Return SerialPortClient.KassenDisplayConfig.DP388
            Case SerialPortClient.KassenDisplayConfig.DP560U.ToString
                Return SerialPortClient.KassenDisplayConfig.DP560U
            Case SerialPortClient.KassenDisplayConfig.DP720U.ToString
                Return SerialPortClient.KassenDisplayConfig.DP720U
            Case SerialPortClient.KassenDisplayConfig.DP780LU5.ToString
                Return SerialPortClient.KassenDisplayConfig.DP780LU5
            Case SerialPortClient.KassenDisplayConfig.DP780PU.ToString
                Return SerialPortClient.KassenDisplayConfig.DP780PU
            Case SerialPortClient.KassenDisplayConfig.DP780SU.ToString
                Return SerialPortClient.KassenDisplayConfig.DP780SU
            Case SerialPortClient.KassenDisplayConfig.DP780U67110.ToString
                Return SerialPortClient.KassenDisplayConfig.DP780U67110
            Case SerialPortClient.KassenDisplayConfig.DP780U5.ToString
                Return SerialPortClient.KassenDisplayConfig.DP780U5
            Case SerialPortClient.KassenDisplayConfig.LD200.ToString
                Return SerialPortClient.KassenDisplayConfig.LD200
            Case SerialPortClient.KassenDisplayConfig.LD95.ToString
                Return SerialPortClient.KassenDisplayConfig.LD95
            Case SerialPortClient.KassenDisplayConfig.LD95R.ToString
                Return SerialPortClient.KassenDisplayConfig.LD95R
            Case SerialPortClient.KassenDisplayConfig.LD95R2.ToString
                Return SerialPortClient.KassenDisplayConfig.LD95R2
            Case SerialPortClient.KassenDisplayConfig.LD100BT100.ToString
                Return SerialPortClient.KassenDisplayConfig.LD100BT100
            Case SerialPortClient.KassenDisplayConfig.LD100BT200.ToString
                Return SerialPortClient.KassenDisplayConfig.LD100BT200
            Case SerialPortClient.KassenDisplayConfig.LD100LCD20.ToString
                Return SerialPortClient.KassenDisplayConfig.LD100LCD20
            Case SerialPortClient.KassenDisplayConfig.LD110B12.ToString
                Return SerialPortClient.KassenDisplayConfig.LD110B12
            Case SerialPortClient.KassenDisplayConfig.LD180K200.ToString
                Return SerialPortClient.KassenDisplayConfig.LD180K200
            Case SerialPortClient.KassenDisplayConfig.LD232.ToString
                Return SerialPortClient.KassenDisplayConfig.LD232
            Case SerialPortClient.KassenDisplayConfig.LD2XX.ToString
                Return SerialPortClient.KassenDisplayConfig.LD2XX
            Case SerialPortClient.KassenDisplayConfig.NODISPLAY.ToString
                Return SerialPortClient.KassenDisplayConfig.NODISPLAY

            Case Else
                Return SerialPortClient.KassenDisplayConfig.NODISPLAY
        End Select


    End Function
    ''' <summary>
    ''' Matches the exact enum names from cmb_DruckerTyp; any other text, including empty, gives
    ''' EPSON.
    ''' </summary>
    Private Function getBondruckerTyp(Typ As String) As BonDruck.DruckerTyp
        Select Case cmb_DruckerTyp.Text
            Case BonDruck.DruckerTyp.EPSON.ToString
                Return BonDruck.DruckerTyp.EPSON
            Case BonDruck.DruckerTyp.EPSON_TM88IV.ToString
                Return BonDruck.DruckerTyp.EPSON_TM88IV
            Case BonDruck.DruckerTyp.EPSON_TM88V.ToString
                Return BonDruck.DruckerTyp.EPSON_TM88V
            Case BonDruck.DruckerTyp.STAR.ToString
                Return BonDruck.DruckerTyp.STAR
            Case Else
                Return BonDruck.DruckerTyp.EPSON
        End Select


    End Function

    ''' <summary>
    ''' Uses the unsaved form values for both the batch path and the port, so a setting can be
    ''' tested before it is saved.
    ''' </summary>
    Private Sub cmd_OpenKasse_Click(sender As System.Object, e As System.EventArgs) Handles cmd_OpenKasse.Click
        If check_KasseAufUeberProg.Checked Then
            CashDrawer.OpenCashDrawerViaBatch(txt_KasseAufProgPfad.Text, Application.StartupPath & "\LOG_POSClient.txt", CashDrawer.CashOpenReason.Unknown)
        Else
            CashDrawer.OpenCashDrawer(cmb_KassenöffnerPort.Text, Application.StartupPath & "\LOG_POSClient.txt", CashDrawer.CashOpenReason.Unknown)
        End If

    End Sub

    Private Sub cmd_ChooseImportFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmd_ChooseImportFolder.Click

        FolderBrowserDialog1.SelectedPath = Application.StartupPath

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_ImportPath.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    Private Sub txt_UpdateIntervall_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_UpdateIntervall.KeyPress
        Dim ascii As Integer

        ascii = Asc(e.KeyChar)
        ' Lets codes 48 to 57 (digits), 8 (backspace) and 32 (space) through, and marks every
        ' other key as handled so it is dropped. For example, '5' (53) is typed, while 'a' (97) is
        ' dropped.
        If Not ((ascii < 48 OrElse ascii > 57) AndAlso ascii <> 8) OrElse ascii = 32 Then

        Else
            e.Handled = True

        End If
    End Sub

    Private Sub cmd_KasseAufDateiAuswahl_Click(sender As System.Object, e As System.EventArgs) Handles cmd_KasseAufDateiAuswahl.Click

        OpenFileDialog1.InitialDirectory = Application.StartupPath

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_KasseAufProgPfad.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Sends every character code from 0 to 255 to the display on the unsaved port. The live
    ''' connection is closed first and stays closed until initDisplay runs again.
    ''' </summary>
    Private Sub cmd_Durchlauf_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Durchlauf.Click
        objDisp.closeConnection()
        Dim objTestDisp As DisplayLowLevel = New DisplayLowLevel(cmb_Display_Port.Text, getDisplayTyp(cmb_DisplayTyp.Text), Application.StartupPath & "\LOG_POSClient.txt")
        objTestDisp.Löschen()

        For I As Integer = 0 To 255
            objTestDisp.Schreibe(Chr(I), False, 100)
            Debug.Print(Chr(I))
        Next
        objTestDisp.closeConnection()
        objTestDisp = Nothing
    End Sub

    Private Sub cmd_CheckPrinter_Click(sender As System.Object, e As System.EventArgs) Handles cmd_CheckPrinter.Click
        Dim strOut As String = ""
        For I As Integer = 0 To 255
            ' Each printed line pairs a code with its character, in the form code, " - ",
            ' character, for all 256 codes.
            strOut = strOut & I.ToString & " - " & Chr(I) & vbNewLine
        Next

        ' The port comes from the unsaved text box, but the printer type comes from the saved
        ' Config, and the paper is not cut.
        BonDruck.BonDrucken(strOut, txt_BondruckerAnschluss.Text, False, Application.StartupPath & "\LOG_POSClient_Bon.txt", Config.BonDruckerTyp)
    End Sub
End Class
