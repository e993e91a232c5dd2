' Sends order files to several FTP accounts, fetches the reply file that some accounts leave
' afterwards, and pulls whole remote folders into local directories, all through one shared FTP
' library object. Each send method points that object at the account's send folder, deletes any
' remote file with the same name, uploads, and turns the library's numeric result into a status
' string, showing and logging errors on the way. The reply-file methods switch the host to a
' receive folder, poll until the file appears, and hand off to one download helper that stores it
' under the order data path. The receive methods drop the library object after each folder
' download, and the lazy property builds a new one on next use.
Imports System.IO

Public Class clsFTPorder



    ''' <summary>
    ''' Helper used for every message box and for creating local folders.
    ''' </summary>
    Dim objutil As clsUtils
    ''' <summary>
    ''' Supplies PfadBestelldaten, the base local folder under which reply files are stored in an IN
    ''' subfolder.
    ''' </summary>
    Dim settings As clsSettingsOrder
    ''' <summary>
    ''' Shared FTP object. Host, user and password set on it stay until changed, so each method sets
    ''' the host itself, and the reply-file methods reuse the user and password left by the
    ''' preceding send call.
    ''' </summary>
    Dim objFTPDLL As LibrasFTPDLL.LibrasFTPDLL
    ''' <summary>
    ''' Two nested tries. If creating the object fails, one message is shown and objFTPDLL stays
    ''' Nothing, so the FTPDLL property retries creation later. If only setLogDirectory fails, a
    ''' different message is shown and the object is kept.
    ''' </summary>
    Public Sub New(ByVal settingsOrder As clsSettingsOrder)
        settings = settingsOrder
        objutil = New clsUtils
        Try
            objFTPDLL = New LibrasFTPDLL.LibrasFTPDLL

            Try
                ' The FTP log file is written next to the executable.
                objFTPDLL.setLogDirectory(Application.StartupPath + "\ftpLog.log")
            Catch ex As Exception
                objutil.showMessageOK("Sie benutzen eine veraltete FTP Programmbibliothek . Bitte informieren sie den Nordwerk Support.", "FEHLER")
            End Try
        Catch ex As Exception
            objutil.showMessageOK("Fehler beim Laden der externen FTP Programmbibliothek. Bitte informieren sie den Nordwerk Support.", "FEHLER")
        End Try

    End Sub

    ''' <summary>
    ''' Lazy accessor. When the field is Nothing, because construction failed or a receive method
    ''' cleared it, the getter tries to build a new object and swallows any failure, so it can still
    ''' return Nothing.
    ''' </summary>
    Private Property FTPDLL() As LibrasFTPDLL.LibrasFTPDLL
        Get
            If objFTPDLL Is Nothing Then
                Try
                    objFTPDLL = New LibrasFTPDLL.LibrasFTPDLL
                Catch ex As Exception

                End Try

            End If
            Return objFTPDLL
        End Get
        Set(ByVal value As LibrasFTPDLL.LibrasFTPDLL)
            objFTPDLL = value
        End Set
    End Property


    ''' <summary>
    ''' Result values: the local path of the downloaded reply file after a -1 upload result. An
    ''' empty string when filename is empty or the reply file could not be fetched. "FAIL" for
    ''' result 3, and "UNSURE" for any other result. Callers must tell these four cases apart.
    ''' </summary>
    Public Function sendOrder_KOE(ByVal folderpath As String, ByVal filename As String, ByVal Zugang As clsKOEZugang) As String
        Dim meldeDateiname As String = ""
        Dim retval As Short
        FTPDLL.Hostname("ftp://" & Zugang.FTPURL & "/" & Zugang.FTPSendFolder & "/")
        FTPDLL.Username(Zugang.FTPUser)
        FTPDLL.Password(Zugang.FTPPassword)

        If filename <> "" Then
            ' A nonzero remote size counts as an existing file. It is deleted first, so the upload
            ' starts with no file of that name on the server.
            If FTPDLL.getFTPSize(FTPDLL.getURL & filename, FTPDLL.getUsername, FTPDLL.getPass) <> 0 Then
                FTPDLL.ftpLoeschen(FTPDLL.getURL & filename)
            End If
            ' Unlike the other send methods, only the local path is passed here.
            retval = FTPDLL.ftpUpload(folderpath & filename) '(input, ohnePfad, downloadWD, nurcmd)

            If retval = -1 Then
                ' The reply name swaps the extension, e.g. "A1.dat" becomes "A1.out". Replace
                ' changes every ".dat" in the name, not just the last one.
                meldeDateiname = Replace(filename, ".dat", ".out")
                Return MeldedateiHolen_KOE(meldeDateiname, Zugang)

            End If
            ' Reached only when the upload did not return -1.
            If retval = 3 Then
                objutil.showMessageOK("Es konnte keine Verbindung zum Könemann Server hergestellt werden. Eventuell stimmen die Zugangsdaten oder die Pfade nicht.", "Verbindungsfehler")
                LogDB.LogEintrag(LOGMODUL.ORDER, "FTP Bestellung KOE von " & filename & " fehlgeschlagen - Response:" & retval.ToString)
                Return "FAIL"
            Else
                LogDB.LogEintrag(LOGMODUL.ORDER, "FTP Bestellung KOE von " & filename & " fehlgeschlagen - Response:" & retval.ToString)
                Return "UNSURE"
            End If

        Else
            Return ""
        End If
    End Function

    '*********
    Public Function MeldedateiHolen_KOE(ByVal filename As String, ByVal Zugang As clsKOEZugang) As String
        ' Only the host is changed here. User and password must already be on the FTP object,
        ' normally from sendOrder_KOE, which calls this method directly.
        Dim fileExists As Boolean = False
        If filename <> "" Then
            FTPDLL.Hostname("ftp://" & Zugang.FTPURL & "/" & Zugang.FTPReceiveFolder & "/")
            ' A one-second pause before the first probe gives the server time to produce the
            ' reply.
            System.Threading.Thread.Sleep(1000)
            Try

                fileExists = (FTPDLL.getFTPSize(FTPDLL.getURL & filename, FTPDLL.getUsername, FTPDLL.getPass) <> 0)
                If fileExists = False Then
                    ' Up to 21 rounds of a one-second wait plus a probe, about 22 seconds
                    ' including the first pause. At i = 20 with still no file, the user is asked.
                    ' Answering Yes sets i to 0, the Next makes it 1, and 20 more rounds run. This
                    ' repeats until the user answers No or the file appears.
                    For i As Integer = 0 To 20
                        System.Threading.Thread.Sleep(1000)
                        ' This check comes before the re-probe, so a file found in one round ends
                        ' the loop after one further one-second wait.
                        If fileExists = True Then
                            Exit For
                        End If
                        fileExists = (FTPDLL.getFTPSize(FTPDLL.getURL & filename, FTPDLL.getUsername, FTPDLL.getPass) <> 0)
                        If i = 20 AndAlso fileExists = False Then
                            If objutil.showMessageYesNo("Die Bestellung wurde erfolgreich abgeschickt aber es konnte keine Meldedatei abgerufen werden. Soll nochmal danach gesucht werden?", "Meldedatei fehlt", "Nochmal suchen", "Nicht nochmal suchen") = Windows.Forms.DialogResult.Yes Then
                                i = 0
                            End If
                        End If
                    Next
                    If fileExists = False Then

                        objutil.showMessageOK("Es konnte keine Meldedatei abgerufen werden. Bitte wenden Sie sich an den Könemann Support (02331/62580)", "Meldedatei fehlt")
                        Return ""
                    Else
                        Return MeldeDatei_Download(FTPDLL.getURL, filename)
                    End If
                Else
                    Return MeldeDatei_Download(FTPDLL.getURL, filename)
                End If
            Catch ex As Exception
                objutil.showMessageOK("Es konnte keine Meldedatei abgerufen werden. Bitte wenden Sie sich an den Könemann Support (02331/62580)", "Meldedatei fehlt")
                Return ""
            End Try


        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Downloads Dateiname from ftpPfad into PfadBestelldaten &amp; "IN\". It returns the full
    ''' local path when that file exists afterwards, otherwise an empty string. The path is built by
    ''' plain concatenation, so PfadBestelldaten must end with a backslash.
    ''' </summary>
    Private Function MeldeDatei_Download(ByVal ftpPfad As String, ByVal Dateiname As String) As String
        Dim datei As String = ""
        ' checkAndCreateFolder creates the IN folder when it is missing and returns False if that
        ' fails.
        If objutil.checkAndCreateFolder(settings.PfadBestelldaten & "IN\") = False Then
            objutil.showMessageOK("Die Rückmeldedatei konnte nicht heruntergeladen werden, da der Downloadpfad nicht existiert bzw. nicht erstellt werden konnte. Aktion wird abgebrochen", "Fehler")
            datei = ""
        End If


        ' The host becomes the folder URL passed in (the caller's getURL), so the bare file name
        ' is enough to address the remote file.
        FTPDLL.Hostname(ftpPfad)
        ' Datei herunterladen
        Try
            FTPDLL.ftpDownloadSpecified(settings.PfadBestelldaten & "IN\", Dateiname, True)





            ' Success is judged by the local file existing, not by a return value from the
            ' library. Example: base "C:\Daten\" and "A1.out" give "C:\Daten\IN\A1.out".
            If System.IO.File.Exists(settings.PfadBestelldaten & "IN\" & Dateiname) Then
                datei = settings.PfadBestelldaten & "IN\" & Dateiname

            Else
                objutil.showMessageOK("Die Rückmeldedatei konnte nicht heruntergeladen werden.", "Fehler")
                datei = ""

            End If

        Catch ex As Exception
            ' Exceptions from the download yield an empty string without a message.
            datei = ""

        End Try
        Return datei

    End Function

    ''---Für Koeman und Bratavan und Medienhandel und ibu und KNV und Umbreit
    Public Function ReceiveELS_KOE(ByVal speicherpfad As String, ByVal NachDownloadLoeschen As Boolean, ByVal Zugang As clsKOEZugang) As Boolean
        ' Downloads the whole configured remote folder into speicherpfad, passing
        ' NachDownloadLoeschen on to the library. Returns True only when the library returns -1.
        ' Any other result or an exception gives False without a message. Only a failed local
        ' folder creation is reported to the user.
        If objutil.checkAndCreateFolder(speicherpfad) = True Then

            Try

                FTPDLL.Username(Zugang.FTPUser)
                FTPDLL.Password(Zugang.FTPPassword)
                FTPDLL.Hostname("ftp://" & Zugang.FTPURL & "/" & Zugang.FTPELSFolder & "/")
                Dim retour As Short = FTPDLL.ReceiveDirectory(speicherpfad, NachDownloadLoeschen)
                ' Setting the property clears the field, and the next FTPDLL access builds a fresh
                ' object without host or credentials. The send methods set all three again. The
                ' reply-file methods set only the host, so they must follow a send call, not a
                ' receive call.
                FTPDLL = Nothing 'to get rid of the com-Singleton
                Select Case retour
                    Case -1 'OK
                        Return True
                    ' Non-success codes fall through to the final Return False.
                    Case Else
                End Select
            Catch ex As Exception

            End Try
        Else
            objutil.showMessageOK("Der angegebene Speicherpfad existiert nicht und konnte nicht angelegt werden. Download wird abgebrochen", "Fehler beim Download")
            Return False
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns "OK" for upload result -1 and "FAIL" for everything else. When the name or folder is
    ''' empty or the local file is missing, it also returns "FAIL", after setting host and
    ''' credentials but without any transfer.
    ''' </summary>
    Public Function sendOrder_KNV(ByVal folderpath As String, ByVal filename As String, ByVal Zugang As clsKNVZugang) As String
        Dim retval As Short
        Dim BestellResult As String = "FAIL"
        ''Die Zugangsdaten übertragen

        FTPDLL.Hostname("ftp://" & Zugang.FTPURL & "/" & Zugang.FTPSendFolder & "/")
        FTPDLL.Username(Zugang.FTPUser)
        FTPDLL.Password(Zugang.FTPPassword)
        ' The local file is checked as folderpath & filename, so folderpath needs a trailing
        ' separator.
        If filename <> "" And folderpath <> "" And File.Exists(folderpath & filename) Then
            If FTPDLL.getFTPSize(FTPDLL.getURL & filename, FTPDLL.getUsername, FTPDLL.getPass) <> 0 Then
                FTPDLL.ftpLoeschen(FTPDLL.getURL & filename)
            End If
            retval = FTPDLL.ftpUpload(folderpath & filename, True) '(input, ohnePfad, downloadWD, nurcmd)

            Select Case retval
                Case -1
                    BestellResult = "OK"
                ' Result 500 gets its own message. It tells the user to check with the recipient
                ' whether the order arrived, because ordering again may cause a double delivery.
                Case 500
                    objutil.showMessageOK("Beim Senden der Bestellung an KNV ist ein unbekannter Fehler aufgetreten. Bitte Kontaktieren Sie KNV um sicherzustellen, dass die Bestellung angekommen ist. HINWEIS: Nochmaliges Bestellen kann zu doppellieferung führen", "Fehler beim Senden an KNV")
                    LogDB.LogEintrag(LOGMODUL.ORDER, "FTP Bestellung KNV von " & filename & " fehlgeschlagen - Response:" & retval.ToString)
                    BestellResult = "FAIL"
                Case Else
                    objutil.showMessageOK("Die Bestellung bei KNV konnte nicht abgeschlossen werden. Bitte informieren Sie den Nordwerk Support.", "Fehler beim Senden an KNV")
                    LogDB.LogEintrag(LOGMODUL.ORDER, "FTP Bestellung KNV von " & filename & " fehlgeschlagen - Response:" & retval.ToString)
                    BestellResult = "FAIL"
            End Select

        Else
            objutil.showMessageOK("Die Bestelldatei konnte nicht gefunden werden. Bitte wenden Sie sich an den Nordwerk Support.", "Datei nicht gefunden")
            BestellResult = "FAIL"
        End If
        Return BestellResult
    End Function
    'Von KNV via ELS abholen
    Public Function ReceiveELS_KNV(ByVal speicherpfad As String, ByVal NachDownloadLoeschen As Boolean, ByVal Zugang As clsKNVZugang) As Boolean
        ' Same flow as the other receive methods, but it reads the account's FTPReceiveFolder.
        If objutil.checkAndCreateFolder(speicherpfad) = True Then

            Try

                FTPDLL.Username(Zugang.FTPUser)
                FTPDLL.Password(Zugang.FTPPassword)
                FTPDLL.Hostname("ftp://" & Zugang.FTPURL & "/" & Zugang.FTPReceiveFolder & "/")
                Dim retour As Short = FTPDLL.ReceiveDirectory(speicherpfad, NachDownloadLoeschen)
                FTPDLL = Nothing 'to get rid of the com-Singleton
                Select Case retour
                    Case -1 'OK
                        Return True
                    Case Else
                End Select
            Catch ex As Exception

            End Try
        Else
            objutil.showMessageOK("Der angegebene Speicherpfad existiert nicht und konnte nicht angelegt werden. Download wird abgebrochen", "Fehler beim Download")
            Return False
        End If
        Return False
    End Function
    '*********
    'Bratavan
    Public Function sendOrder_Bratavan(ByVal folderpath As String, ByVal filename As String, ByVal zugang As clsBratavanZugang) As String
        Dim meldeDateiname As String = ""
        Dim retval As Short
        ' Same send pattern as the other send methods, returning "OK" or "FAIL".
        Dim BestellResult As String = "FAIL"


        'Die Zugangsdaten übertragen
        FTPDLL.Hostname("ftp://" & zugang.FTPURL & "/" & zugang.FTPSendFolder & "/")
        FTPDLL.Username(zugang.FTPUser)
        FTPDLL.Password(zugang.FTPPassword)
        If filename <> "" And folderpath <> "" And File.Exists(folderpath & filename) Then
            If FTPDLL.getFTPSize(FTPDLL.getURL & filename, FTPDLL.getUsername, FTPDLL.getPass) <> 0 Then
                FTPDLL.ftpLoeschen(FTPDLL.getURL & filename)
            End If
            retval = FTPDLL.ftpUpload(folderpath & filename, True) '(input, ohnePfad, downloadWD, nurcmd)

            Select Case retval
                Case -1
                    ' The reply name swaps the extension, e.g. "B7.bwa" becomes "B7.out".
                    meldeDateiname = Replace(filename, ".bwa", ".out")
                    BestellResult = "OK"
                Case 500
                    objutil.showMessageOK("Beim Senden der Bestellung an Bratavan ist ein unbekannter Fehler aufgetreten. Bitte Kontaktieren Sie Bratavan um sicherzustellen, dass die Bestellung angekommen ist. HINWEIS: Nochmaliges Bestellen kann zu doppellieferung führen", "Fehler beim Senden an Bratavan")
                    LogDB.LogEintrag(LOGMODUL.ORDER, "FTP Bestellung Bratavan von " & filename & " fehlgeschlagen - Response:" & retval.ToString)
                    BestellResult = "FAIL"
                Case Else
                    objutil.showMessageOK("Die Bestellung bei Bratavan konnte nicht abgeschlossen werden. Bitte informieren Sie den Nordwerk Support.", "Fehler beim Senden an Bratavan")
                    LogDB.LogEintrag(LOGMODUL.ORDER, "FTP Bestellung Bratavan von " & filename & " fehlgeschlagen - Response:" & retval.ToString)
                    BestellResult = "FAIL"
            End Select

        Else
            objutil.showMessageOK("Die Bestelldatei konnte nicht gefunden werden. Bitte wenden Sie sich an den Nordwerk Support.", "Datei nicht gefunden")
            BestellResult = "FAIL"
        End If
        Try
            ' The local order file is deleted whatever the result, including after a failed
            ' upload. Any error, such as the file not existing, is swallowed, so a resend needs a
            ' freshly written order file.
            Kill(folderpath & filename)
        Catch ex As Exception

        End Try
        Return BestellResult
    End Function

    ''' <summary>
    ''' Reads from FTPFeedbackFolder and sets only the host. User and password must already be on
    ''' the FTP object from the matching send call.
    ''' </summary>
    Public Function MeldedateiHolen_Bratavan(ByVal filename As String, ByVal Zugang As clsBratavanZugang) As String
        Dim fileExists As Boolean = False
        If filename <> "" Then
            FTPDLL.Hostname("ftp://" & Zugang.FTPURL & "/" & Zugang.FTPFeedbackFolder & "/")
            System.Threading.Thread.Sleep(1000)
            Try

                fileExists = (FTPDLL.getFTPSize(FTPDLL.getURL & filename, FTPDLL.getUsername, FTPDLL.getPass) <> 0)
                If fileExists = False Then
                    ' 11 rounds of a one-second wait plus a probe, about 12 seconds with the first
                    ' pause. Unlike the other reply-file method, the user is never asked to keep
                    ' searching.
                    For i As Integer = 0 To 10
                        System.Threading.Thread.Sleep(1000)
                        If fileExists = True Then
                            Exit For
                        End If
                        fileExists = (FTPDLL.getFTPSize(FTPDLL.getURL & filename, FTPDLL.getUsername, FTPDLL.getPass) <> 0)
                    Next
                    If fileExists = False Then
                        objutil.showMessageOK("Es konnte keine Meldedatei abgerufen werden. Bitte wenden Sie sich an den Bratavan Support", "Meldedatei fehlt")
                        Return ""
                    Else
                        Return MeldeDatei_Download(FTPDLL.getURL, filename)
                    End If
                Else
                    Return MeldeDatei_Download(FTPDLL.getURL, filename)
                End If
            Catch ex As Exception
                objutil.showMessageOK("Es konnte keine Meldedatei abgerufen werden. Bitte wenden Sie sich an den Bratavan Support", "Meldedatei fehlt")
                Return ""
            End Try


        Else
            Return ""
        End If
    End Function

    '-------------------------------
    Public Function ReceiveELS_bratavan(ByVal speicherpfad As String, ByVal NachDownloadLoeschen As Boolean, ByVal zugang As clsBratavanZugang) As Boolean
        ' Same receive flow, reading FTPReceiveFolder. True only for library result -1.
        If objutil.checkAndCreateFolder(speicherpfad) = True Then

            Try

                FTPDLL.Username(zugang.FTPUser)
                FTPDLL.Password(zugang.FTPPassword)
                FTPDLL.Hostname("ftp://" & zugang.FTPURL & "/" & zugang.FTPReceiveFolder & "/")
                Dim retour As Short = FTPDLL.ReceiveDirectory(speicherpfad, NachDownloadLoeschen)
                FTPDLL = Nothing 'to get rid of the com-Singleton
                Select Case retour
                    Case -1 'OK
                        Return True
                    Case Else
                End Select
            Catch ex As Exception

            End Try
        Else
            objutil.showMessageOK("Der angegebene Speicherpfad existiert nicht und konnte nicht angelegt werden. Download wird abgebrochen", "Fehler beim Download")
            Return False
        End If
        Return False
    End Function

    '---Für Koeman und bratavan und Medienhandel und ibu und KNV und Umbreit

    '----Umbreit----------------------
    Public Function sendOrder_Umbreit(ByVal folderpath As String, ByVal filename As String, ByVal Zugang As clsUmbreitZugang) As String
        ' Same send pattern, except the account's password property is FTPPasswort.
        Dim retval As Short
        Dim BestellResult As String = "FAIL"
        ''Die Zugangsdaten übertragen
        FTPDLL.Hostname("ftp://" & Zugang.FTPURL & "/" & Zugang.FTPSendFolder & "/")
        FTPDLL.Username(Zugang.FTPUser)
        FTPDLL.Password(Zugang.FTPPasswort)
        If filename <> "" And folderpath <> "" And File.Exists(folderpath & filename) Then
            If FTPDLL.getFTPSize(FTPDLL.getURL & filename, FTPDLL.getUsername, FTPDLL.getPass) <> 0 Then
                FTPDLL.ftpLoeschen(FTPDLL.getURL & filename)
            End If
            retval = FTPDLL.ftpUpload(folderpath & filename, True) '(input, ohnePfad, downloadWD, nurcmd)

            Select Case retval
                Case -1
                    BestellResult = "OK"
                Case 500
                    objutil.showMessageOK("Beim Senden der Bestellung an Umbreit ist ein unbekannter Fehler aufgetreten. Bitte Kontaktieren Sie Umbreit um sicherzustellen, dass die Bestellung angekommen ist. HINWEIS: Nochmaliges Bestellen kann zu doppellieferung führen", "Fehler beim Senden an Umbreit")
                    LogDB.LogEintrag(LOGMODUL.ORDER, "FTP Bestellung Umbreit von " & filename & " fehlgeschlagen - Response:" & retval.ToString)
                    BestellResult = "FAIL"
                Case Else
                    objutil.showMessageOK("Die Bestellung bei Umbreit konnte nicht abgeschlossen werden. Bitte informieren Sie den Nordwerk Support.", "Fehler beim Senden an Umbreit")
                    LogDB.LogEintrag(LOGMODUL.ORDER, "FTP Bestellung Umbreit von " & filename & " fehlgeschlagen - Response:" & retval.ToString)
                    BestellResult = "FAIL"
            End Select

        Else
            objutil.showMessageOK("Die Bestelldatei konnte nicht gefunden werden. Bitte wenden Sie sich an den Nordwerk Support.", "Datei nicht gefunden")
            BestellResult = "FAIL"
        End If
        Return BestellResult
    End Function

    Public Function ReceiveELS_Umbreit(ByVal speicherpfad As String, ByVal NachDownloadLoeschen As Boolean, ByVal Zugang As clsUmbreitZugang) As Boolean
        ' Same receive flow. After it, FTPDLL is rebuilt on next access.
        If objutil.checkAndCreateFolder(speicherpfad) = True Then

            Try

                FTPDLL.Username(Zugang.FTPUser)
                FTPDLL.Password(Zugang.FTPPasswort)
                FTPDLL.Hostname("ftp://" & Zugang.FTPURL & "/" & Zugang.FTPReceiveFolder & "/")
                Dim retour As Short = FTPDLL.ReceiveDirectory(speicherpfad, NachDownloadLoeschen)
                FTPDLL = Nothing 'to get rid of the com-Singleton
                Select Case retour
                    Case -1 'OK
                        Return True
                    Case Else
                End Select
            Catch ex As Exception

            End Try
        Else
            objutil.showMessageOK("Der angegebene Speicherpfad existiert nicht und konnte nicht angelegt werden. Download wird abgebrochen", "Fehler beim Download")
            Return False
        End If
        Return False
    End Function
    '----------------------------------

    '-----------
    '---------IBU
    '-----------
    Public Function sendOrder_IBU(ByVal folderpath As String, ByVal filename As String, ByVal Zugang As clsIBUZugang) As String
        ' Same send pattern: "OK" for -1, "FAIL" for everything else.
        Dim retval As Short
        Dim BestellResult As String = "FAIL"
        ''Die Zugangsdaten übertragen
        FTPDLL.Hostname("ftp://" & Zugang.FTPURL & "/" & Zugang.FTPSendFolder & "/")
        FTPDLL.Username(Zugang.FTPUser)
        FTPDLL.Password(Zugang.FTPPassword)
        If filename <> "" And folderpath <> "" And File.Exists(folderpath & filename) Then
            If FTPDLL.getFTPSize(FTPDLL.getURL & filename, FTPDLL.getUsername, FTPDLL.getPass) <> 0 Then
                FTPDLL.ftpLoeschen(FTPDLL.getURL & filename)
            End If
            retval = FTPDLL.ftpUpload(folderpath & filename, True) '(input, ohnePfad, downloadWD, nurcmd)

            Select Case retval
                Case -1
                    BestellResult = "OK"
                Case 500
                    objutil.showMessageOK("Beim Senden der Bestellung an IBU ist ein unbekannter Fehler aufgetreten. Bitte Kontaktieren Sie IBU um sicherzustellen, dass die Bestellung angekommen ist. HINWEIS: Nochmaliges Bestellen kann zu doppellieferung führen", "Fehler beim Senden an IBU")
                    LogDB.LogEintrag(LOGMODUL.ORDER, "FTP Bestellung IBU von " & filename & " fehlgeschlagen - Response:" & retval.ToString)
                    BestellResult = "FAIL"
                Case Else
                    objutil.showMessageOK("Die Bestellung bei IBU konnte nicht abgeschlossen werden. Bitte informieren Sie den Nordwerk Support.", "Fehler beim Senden an IBU")
                    LogDB.LogEintrag(LOGMODUL.ORDER, "FTP Bestellung IBU von " & filename & " fehlgeschlagen - Response:" & retval.ToString)
                    BestellResult = "FAIL"
            End Select

        Else
            objutil.showMessageOK("Die Bestelldatei konnte nicht gefunden werden. Bitte wenden Sie sich an den Nordwerk Support.", "Datei nicht gefunden")
            BestellResult = "FAIL"
        End If
        Return BestellResult
    End Function
    Public Function ReceiveELS_IBU(ByVal speicherpfad As String, ByVal NachDownloadLoeschen As Boolean, ByVal Zugang As clsIBUZugang) As Boolean
        ' Same receive flow. True only for library result -1, and errors other than a failed local
        ' folder creation are silent.
        If objutil.checkAndCreateFolder(speicherpfad) = True Then

            Try

                FTPDLL.Username(Zugang.FTPUser)
                FTPDLL.Password(Zugang.FTPPassword)
                FTPDLL.Hostname("ftp://" & Zugang.FTPURL & "/" & Zugang.FTPReceiveFolder & "/")
                Dim retour As Short = FTPDLL.ReceiveDirectory(speicherpfad, NachDownloadLoeschen)
                FTPDLL = Nothing 'to get rid of the com-Singleton
                Select Case retour
                    Case -1 'OK
                        Return True
                    Case Else
                End Select
            Catch ex As Exception

            End Try
        Else
            objutil.showMessageOK("Der angegebene Speicherpfad existiert nicht und konnte nicht angelegt werden. Download wird abgebrochen", "Fehler beim Download")
            Return False
        End If
        Return False
    End Function
End Class
