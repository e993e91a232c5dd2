' Shows a small topmost notice that slides up from the bottom edge of the screen's working area,
' waits a number of seconds and slides back out. checkInfoExists downloads an XML message, decides
' from its id and flag whether to show it, and stores the new id in the shared settings.
' showMessage displays given text directly. The strFlag field set before display decides whether
' an update or video button appears, and the click handler reads it again.
Imports System.Text

Public Class PushInfo

    ''''Popup-Form zeigt in der Taskbar aktuelle Informationen.

    Dim strInfoURL As String = "http://www.updates.example/download/XP/GALRIVIK/info.xml"
    Dim objutil As New clsUtils
    Dim objStrings As New clsString
    Dim objXML As clsXML
    Dim strFlag As String = ""
    Dim strURL As String = ""

    ''' <summary>
    ''' The message is shown when its id exceeds the stored LastInfoID or it is flagged FORCESHOW,
    ''' and only if its text is not empty. Example: stored 5 and downloaded 6 shows it and saves 6,
    ''' so a later call with id 6 stays silent unless forced.
    ''' </summary>
    Sub checkInfoExists(ByVal anzeigeDauerSekunden As Integer)
        Dim strXML As String = objutil.downloadContentHTTP(strInfoURL, Encoding.UTF7, 3000)
        Dim strInfo As String = ""
        Dim intID As Integer = Grunddaten.Allgemein.LastInfoID
        Dim blnForceShow As Boolean = False
        Dim interval As Integer = anzeigeDauerSekunden

        If strXML.Contains("<flag>FORCESHOW</flag>") Then
            blnForceShow = True
        End If
        ' An empty response or a NOINFO flag ends the check without showing anything.
        If strXML = "" Or strXML.Contains("<flag>NOINFO</flag>") Then
            'Nix machen
            Exit Sub
        End If

        ' Line breaks and tabs are stripped before the tags are parsed, so line breaks in the text
        ' must be written as literal \n sequences, which become CRLF below.
        strXML = strXML.Replace(Chr(13) & Chr(10), "").Replace(Chr(9), "")
        strInfo = Trim(objStrings.ParseOnix(strXML, "<infotext>", "</infotext>", False))
        strInfo = strInfo.Replace("\n", vbCrLf)
        ' A missing or non-numeric time falls back to the caller's duration. A bad id becomes 0,
        ' which is shown only when forced.
        Try
            interval = CInt(Trim(objStrings.ParseOnix(strXML, "<time>", "</time>", False)))
        Catch ex As Exception
            interval = anzeigeDauerSekunden
        End Try
        Try
            intID = CInt(Trim(objStrings.ParseOnix(strXML, "<id>", "</id>", False)))
        Catch ex As Exception
            intID = 0
        End Try
        ' When the parsed flag is FORCESHOW, strFlag keeps that value, so anzeigen takes the
        ' branch without an action button.
        strFlag = UCase(Trim(objStrings.ParseOnix(strXML, "<flag>", "</flag>", False)))

        If intID > Grunddaten.Allgemein.LastInfoID Or blnForceShow = True Then
            If strInfo <> "" Then
                If intID > Grunddaten.Allgemein.LastInfoID Then
                    'Info aktualisieren
                    Grunddaten.Allgemein.LastInfoID = intID
                    objXML = New clsXML
                    objXML.SavePropertiesToXML(Grunddaten, clsGrunddaten.SaveXMLPath, GlobalPath.GlobalPath)
                End If

                'Show Info
                anzeigen(strInfo, interval)

            End If
        End If
    End Sub
    Private Sub anzeigen(ByVal strInfo As String, ByVal anzeigeDauerSekunden As Integer)

        StartPosition = FormStartPosition.Manual

        'Position setzen
        Me.Top = My.Computer.Screen.WorkingArea.Height
        Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width


        'Text zuweisen
        lbl_Info.Text = strInfo


        'AutoSize einschalten funzt nicht in 1.0.0.6 bei xml.
        lbl_Info.AutoSize = True

        If strFlag = "VIDEO" And CInt(Application.ProductVersion.Replace(".", "")) < 1007 Then
            Exit Sub
        End If

        Select Case strFlag
            Case "UPDATE", "VIDEO"
                If strFlag = "VIDEO" Then
                    cmd_DoAction.Text = "Video ansehen"
                Else
                    cmd_DoAction.Text = "Update durchführen"
                End If
                timer_Close.Interval = 10000
                cmd_DoAction.Visible = True

                Me.Height = lbl_Info.Top + lbl_Info.Height + cmd_DoAction.Height + 40
                cmd_DoAction.Top = lbl_Info.Top + lbl_Info.Height + 3
            Case Else
                Me.AutoSize = False
                Me.Height = lbl_Info.Top + lbl_Info.Height + cmd_DoAction.Height + 5
                cmd_DoAction.Visible = False

        End Select


        Me.Update()
        ShowInTaskbar = False
        TopMost = True

        'anzeigen
        Me.Show()


        'Einfahren
        Dim top As Integer = Me.Top
        ' Moves the form up one pixel per step, repainting each time, until its bottom meets the
        ' working area's bottom. This runs synchronously on the UI thread.
        For x As Integer = top To ((My.Computer.Screen.WorkingArea.Height - Me.Height)) Step -1
            Me.Top = x
            Me.Update()
        Next

        'Timer starten
        timer_Close.Interval = anzeigeDauerSekunden * 1000
        timer_Close.Start()

    End Sub

    Sub showMessage(ByVal strInfo As String, ByVal anzeigeDauerSekunden As Integer)
        anzeigen(strInfo, anzeigeDauerSekunden)
    End Sub
    ''' <summary>
    ''' Flag must match UPDATE or VIDEO exactly to get a button. path is the only source of strURL,
    ''' which the video button uses.
    ''' </summary>
    Sub showMessage(ByVal strInfo As String, ByVal anzeigeDauerSekunden As Integer, ByVal Flag As String, ByVal path As String)
        strFlag = Flag
        strURL = path
        showMessage(strInfo, anzeigeDauerSekunden)
    End Sub

    Private Sub timer_Close_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_Close.Tick

        'Timer stop
        timer_Close.Stop()

        CloseMe(True)

    End Sub


    ''' <summary>
    ''' Slides the form down until its top reaches the working area's bottom. The timer passes True
    ''' and the form is then closed; FormClosing passes False, so the slide also runs when the form
    ''' is closed by other means.
    ''' </summary>
    Private Sub CloseMe(ByVal withFormCLose As Object)

        'Ausfahren
        Dim top As Integer = Me.Top
        For x As Integer = top To (My.Computer.Screen.WorkingArea.Height) Step 1
            Me.Top = x
            Me.Update()
        Next

        If withFormCLose = True Then
            Me.Close()
        End If

    End Sub

    Private Sub PushInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            timer_Close.Stop()
        Catch ex As Exception
        End Try
        CloseMe(False)
    End Sub

    Private Sub cmd_DoAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_DoAction.Click

        Select Case strFlag
            Case "UPDATE"
                Dim objUpdate As New clsUpdate
                objUpdate.DownloadUpdate()
            Case "VIDEO"
                Dim v As New MediaLoader
                v.TopMost = True

                v.Show()
                v.initVideoStream(strURL, True)
        End Select


    End Sub

    ''' <summary>
    ''' Hovering the button, the label or the form pauses the auto-close timer, and leaving the form
    ''' starts it again with the full interval.
    ''' </summary>
    Private Sub cmd_DoAction_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_DoAction.MouseEnter, lbl_Info.MouseEnter, Me.MouseEnter
        timer_Close.Stop()
    End Sub

    Private Sub cmd_DoAction_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        timer_Close.Start()
    End Sub

    Private Sub PushInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_Info.BorderStyle = BorderStyle.None
    End Sub
End Class
