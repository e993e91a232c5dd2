''' <summary>
''' Reads the published version from a web page, decides whether an update may and should be
''' installed, and downloads the setup file. checkForUpdatesOnStartup compares the stored last-check
''' date with the chosen interval and, when a check is due, sets blnAutomaticUpdate and calls
''' getUpdates. getUpdates gets the new version from checkNewUpdateExist, which records today as the
''' last check and fetches the text through getVersionInfo. It then checks permission with
''' checkUpdatErlaubt, asks the user, warns about missing admin rights and calls DownloadUpdate.
''' DownloadUpdate clears objDownload and objSetupPath at its end, so an instance serves one
''' download.
''' </summary>
Public Class clsUpdate
    ''' <summary>
    ''' Shared download form. DownloadUpdate closes it and sets it to Nothing, so a second
    ''' DownloadUpdate on the same instance has no form to use.
    ''' </summary>
    Private objDownload As New Download
    Private objSetupPath As New Uri("http://www.vendor.example/download/XP/GALRIVIK/GALRIVIKSetup.exe")
    Public objVersionInfo As New Uri("http://www.vendor.example/download/XP/GALRIVIK/curVersionInfo.html")
    ''' <summary>
    ''' Target folder for the setup: the Update subfolder of the startup path, with a trailing
    ''' backslash.
    ''' </summary>
    Private strSpeicherpfadLokal As String = Application.StartupPath & "\" & "Update\"
    ''' <summary>
    ''' Set only by checkForUpdatesOnStartup. It makes getUpdates show the version history first
    ''' and, when nothing newer is found, only report that the program is current.
    ''' </summary>
    Private blnAutomaticUpdate As Boolean = False
    Dim objUtil As New clsUtils
    ''' <summary>
    ''' Read only on a manual check that finds nothing newer. True stops with a message; False goes
    ''' on to offer the current setup again.
    ''' </summary>
    Dim blnAbortOnSameVersion As Boolean = False



    Public WriteOnly Property AbortOnSameVersion() As Boolean
        Set(ByVal value As Boolean)
            blnAbortOnSameVersion = value
        End Set
    End Property

    ''' <summary>
    ''' Prüft ob ein neueres Update als die lokal installierte Version zur Verfügung steht.
    ''' </summary>
    ''' <remarks></remarks>
    Public Function checkNewUpdateExist() As String
        Dim localVersion As Integer = Replace(Application.ProductVersion, ".", "")
        Dim OnlineVersion As Integer = Replace(getVersionInfo(objVersionInfo), ".", "")
        ' The last-check date is stored before any comparison, so it advances even when the fetch
        ' failed.
        ObjectHandler.GlobaleVariablen.REG.setLastUpdate(Date.Now.ToShortDateString)
        ' For an Integer, Nothing is 0, so this returns empty when the online text reduces to 0.
        If OnlineVersion = Nothing Then Return ""
        If localVersion < OnlineVersion Then

            ' Fetches the page a second time and returns its raw text as the version string shown
            ' to the user.
            Return getVersionInfo(objVersionInfo)
        End If
        Return ""
    End Function

    Public Sub getUpdates()

        Dim strversion As String = ""
        strversion = checkNewUpdateExist()
        ' The permission check runs whether or not a newer version was found, and shows its own
        ' notice when it refuses.
        If checkUpdatErlaubt(strversion) = False Then Exit Sub
        If strversion <> "" Then
            'Wenn ein automatisches Update gesucht wird, muss der Nutzer erst die Versionsgeschicht bestätigen bevor 
            'ein neues Update installiert werden soll.
            If blnAutomaticUpdate Then
                Dim historyform As New Programmhistory(True)
                Dim objUtil As New clsUtils
                objUtil.setlocation(historyform, ObjectHandler.MainForm)
                objUtil.showPushInfo("Neues Update verfügbar. Schließen Sie die Versionsgeschichte um fortzufahren.", 30)

                ' Modal, so the yes/no prompt below appears only after the history window is
                ' closed.
                historyform.ShowDialog()
            End If


            If objUtil.showMessageYesNo("Es wurde ein neues Update von Version " & Application.ProductVersion.ToString & " auf Version " & strversion & " gefunden.", "Neues Update", "Update installieren", "Nicht installieren", MessageBoxStyle.Standard) = vbYes Then
                If objUtil.IsAdmin = False Then
                    ' Choosing the first button, "Update abbrechen", exits. Continuing without
                    ' admin rights is logged before the download starts.
                    If objUtil.showMessageYesNo("Sie haben keine Administrationsrechte. Soll das Update wirklich installiert werden? Das kann zu unerwarteten Fehler führen!", "Update", "Update abbrechen", "Update fortsetzen", MessageBoxStyle.PictureCritical) = vbYes Then Exit Sub
                    Call LogDB.LogEintrag(LOGMODUL.BIBLIO, "UPDATE MELDUNG: KEINE ADMIN RECHTE! INSTALLATION WURDE VOM BENUTZER TROTZDEM FORTGESETZT")
                End If
                UpdateInfoNetzwerkInstallation()
                Call DownloadUpdate()
            End If
        Else
            Dim blnSameVersionOK As Boolean = False
            If blnAutomaticUpdate = False Then
                If blnAbortOnSameVersion Then
                    Call objUtil.showMessageOK("Es wurde kein neues Update gefunden.", "Update")
                    Exit Sub
                End If

                ' On a manual check that found nothing newer, this is always True, so the current
                ' setup is offered for download again after the same admin-rights check.
                blnSameVersionOK = True
                If blnSameVersionOK Then
                    If objUtil.IsAdmin = False Then
                        If objUtil.showMessageYesNo("Sie haben keine Administrationsrechte. Soll das Update wirklich installiert werden? Das kann zu unerwarteten Fehler führen!", "Update", "Update abbrechen", "Update fortsetzen", MessageBoxStyle.PictureCritical) = vbYes Then Exit Sub
                        Call LogDB.LogEintrag(LOGMODUL.BIBLIO, "UPDATE MELDUNG: KEINE ADMIN RECHTE! INSTALLATION WURDE VOM BENUTZER TROTZDEM FORTGESETZT")
                    End If
                    UpdateInfoNetzwerkInstallation()
                    Call DownloadUpdate()

                End If
            Else
                ' An automatic check that finds nothing new only updates the splash screen text.
                ObjectHandler.frmSplashscreen.SetInfo("GALRIVIK ist aktuell")
            End If

        End If


    End Sub

    ''' <summary>
    ''' Returns True unless a configured computer or user restriction fails to match the
    ''' COMPUTERNAME and USERNAME environment variables. A computer restriction counts only when its
    ''' name is non-empty, and the user restriction inside it likewise. For example, with PC1
    ''' required, no user required and the program running on PC2, it shows the notice and returns
    ''' False.
    ''' </summary>
    Private Function checkUpdatErlaubt(ByVal newVersion As String) As Boolean
        Dim strInfolog As String
        If newVersion <> "" Then
            strInfolog = "Ein neues Update von GALRIVIK auf Version " & newVersion & " ist verfügbar. Updates sind von diesem Computer bzw. Windows Benutzerkonto aus jedoch nicht erlaubt" & vbNewLine & vbNewLine & _
            "Bitte kontaktieren Sie den zuständigen Mitarbeiter oder Ihrem Systemadministrator um das Update einspielen zu lassen."
        Else
            strInfolog = "Updates sind von diesem Computer bzw. Windows Benutzerkonto aus nicht erlaubt" & vbNewLine & vbNewLine & _
            "Bitte kontaktieren Sie den zuständigen Mitarbeiter oder Ihrem Systemadministrator um das Update einspielen zu lassen."
        End If
        If ObjectHandler.Grunddaten.Allgemein.UpdateRequiresSpecificComputer = True AndAlso ObjectHandler.Grunddaten.Allgemein.UpdateComputername <> "" Then
            If ObjectHandler.Grunddaten.Allgemein.UpdateRequiresSpecificUser = True AndAlso ObjectHandler.Grunddaten.Allgemein.UpdateUserName <> "" Then
                If Environ("COMPUTERNAME") = ObjectHandler.Grunddaten.Allgemein.UpdateComputername AndAlso _
                   Environ("USERNAME") = ObjectHandler.Grunddaten.Allgemein.UpdateUserName Then
                    Return True
                Else
                    objUtil.showPushInfo(strInfolog, 30)
                    Return False
                End If
            Else
                If Environ("COMPUTERNAME") = ObjectHandler.Grunddaten.Allgemein.UpdateComputername Then
                    Return True
                Else
                    objUtil.showPushInfo(strInfolog, 30)
                    Return False
                End If
            End If
        Else
            ' Without a computer restriction, a user restriction applies only when a user name is
            ' set; an empty name falls through to True.
            If ObjectHandler.Grunddaten.Allgemein.UpdateRequiresSpecificUser = True Then
                If ObjectHandler.Grunddaten.Allgemein.UpdateUserName <> "" Then
                    If Environ("USERNAME") = ObjectHandler.Grunddaten.Allgemein.UpdateUserName Then
                        Return True
                    Else
                        objUtil.showPushInfo(strInfolog, 30)
                        Return False
                    End If
                End If
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Only shows a notice; it neither waits for the user nor checks the other workstations.
    ''' </summary>
    Private Sub UpdateInfoNetzwerkInstallation()
        objUtil.showPushInfo("GALRIVIK lädt nun das Update herunter." & vbNewLine & vbNewLine & "Stellen Sie bitte sicher - sollte es sich bei Ihnen um eine Netzwerkinstallation handeln - das an allen Arbeitsplätzen außer diesem GALRIVIK geschlossen wird bevor das Update gestartet wird. " & vbNewLine & vbNewLine & "Diese Reglung ist nur für Netzwerkinstallationen gültig. Einzelplatzinstallationen sind davon nicht betoffen.", 60)

    End Sub
    ''' <summary>
    ''' Lädt das Update von der Website und startet es.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DownloadUpdate()
        Dim objUtil As New clsUtils
        ' The main form is disabled while the download form is visible, and re-enabled below on
        ' every path.
        objUtil.setlocation(objDownload, ObjectHandler.MainForm)
        objDownload.Show()
        ObjectHandler.MainForm.Enabled = False

        If objDownload.DownloadItem(objSetupPath, "GALRIVIKSetup.exe", strSpeicherpfadLokal) = False Then
            ' A user cancel stays silent; only a real failure shows an error.
            If objDownload.abbrechen = False Then
                objUtil.showMessageOK("Fehler beim Download des Updates. Bitte versuchen Sie es erneut oder wenden Sie sich an den Musterfirma Support.", "Fehler")
            End If
        Else
            If objUtil.showMessageYesNo("Soll das Update ausgeführt werden? GALRIVIK wird dabei n diesem Arbeitsplatz automatisch geschlossen.", "GALRIVIK Update", "Update starten", "Update nicht starten", MessageBoxStyle.Standard) = vbYes Then
                ' Accepting hands over to the main form, which halts the search and closes the
                ' application; this method does not start the setup itself.
                ObjectHandler.MainForm.sucheAnhalten(True)
                ObjectHandler.MainForm.closeApplication(True, True)
            End If
        End If
        ObjectHandler.MainForm.Enabled = True
        objDownload.Close()
        ' objDownload and objSetupPath are cleared here, so this instance cannot download again.
        objUtil = Nothing
        objDownload = Nothing
        objSetupPath = Nothing
    End Sub
    ''' <summary>
    ''' Gibt die Version des Updates mit zurück,
    ''' welche auf der Website als aktuell eingerichtet ist.
    ''' </summary>
    ''' <param name="URL">Herkunft des Updates</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Function getVersionInfo(ByVal URL As System.Uri) As String
        ' Any failure, such as a network error, timeout or HTTP error, returns the local version,
        ' which checkNewUpdateExist then treats as nothing newer.
        Try

            Dim objRequest As System.Net.WebRequest
            Dim objResponse As System.Net.WebResponse
            Dim objResponseStream As System.IO.Stream
            Dim objStreamReader As System.IO.StreamReader
            Dim objStreamBuffer As String
            objStreamBuffer = ""
            objRequest = System.Net.WebRequest.Create(URL)

            ' Ten-second limit, in milliseconds, for the synchronous request.
            objRequest.Timeout = 10000
            objResponse = objRequest.GetResponse
            objResponseStream = objResponse.GetResponseStream
            objStreamReader = New System.IO.StreamReader(objResponseStream)
            ' The whole response body is returned untrimmed, so the page must hold just the dotted
            ' version.
            objStreamBuffer = objStreamReader.ReadToEnd
            objStreamReader.Close()
            objResponseStream.Close()
            Return objStreamBuffer
        Catch exp As Exception
            Return Application.ProductVersion
        End Try
    End Function
    ''' <summary>
    ''' Sucht Automatisch nach einem Update, wenn das letzte Suchdatum länger als das eingestellte Intervall her ist. 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub checkForUpdatesOnStartup(ByVal Intervall As AutomatischesUpdateNach)
        Dim objConv As New clsConvert
        ' The last check date is stored as text in dd.MM.yyyy form.
        Dim s As String = ObjectHandler.GlobaleVariablen.lastUpdate()
        Dim lastupdate As Date = objConv.StringToDatetime(s, "dd.MM.yyyy")
        Dim checkForUpdate As Boolean = False

        If Intervall <> AutomatischesUpdateNach.Nie Then

            ' Skips everything when the last check was today, whatever the interval.
            If lastupdate.ToShortDateString <> Date.Now.ToShortDateString Then
                Select Case Intervall
                    Case AutomatischesUpdateNach.Tag
                        ' DateDiff by day counts calendar-day boundaries. For example, after a
                        ' check on the 3rd, the weekly interval triggers on the 10th.
                        If DateDiff(DateInterval.Day, lastupdate, Date.Now) >= 1 Then
                            checkForUpdate = True
                        End If
                    Case AutomatischesUpdateNach.Woche
                        If DateDiff(DateInterval.Day, lastupdate, Date.Now) >= 7 Then
                            checkForUpdate = True
                        End If
                    Case AutomatischesUpdateNach.Monat
                        ' Month differences count month boundaries, so going from the 31st to the
                        ' 1st of the next month already counts as one.
                        If DateDiff(DateInterval.Month, lastupdate, Date.Now) >= 1 Then
                            checkForUpdate = True
                        End If
                End Select
            End If
        End If

        If checkForUpdate Then
            blnAutomaticUpdate = True
            getUpdates()
        End If
    End Sub
End Class
