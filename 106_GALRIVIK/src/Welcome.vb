' A welcome form that offers the start-up and how-to-use presentations, either as web pages opened
' in the default browser or as QuickTime videos saved under a "Präsentationen" folder beside the
' executable and then opened. Video buttons pass a URL, a folder ending in a backslash and a file
' name to startDownload. Concatenating folder and name gives the local path. On load the form
' reads the hide-welcome flag from REG, and on closing it writes the flag back.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Win32

Public Class Welcome


    Private Sub cmd_Settings_Video_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Settings_Video.Click
        Me.startDownload("http://www.vendor.example/cms/praesentation/GALRIVIK/Galrivik_StartUp/Galrivik_StartUp.mov", Application.StartupPath & "\Präsentationen\", "StartUp.mov")
    End Sub

    Private Sub cmd_Settings_HTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Settings_HTML.Click
        System.Diagnostics.Process.Start("http://www.vendor.example/cms/praesentation/GALRIVIK/Galrivik_StartUp/index.html")
    End Sub

    Private Sub cmd_Funktionen_HTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Funktionen_HTML.Click
        System.Diagnostics.Process.Start("http://www.vendor.example/cms/praesentation/GALRIVIK/Galrivik_HowToUse/index.html")

    End Sub

    Private Sub cmd_Funktionen_Video_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Funktionen_Video.Click
        ' This uses the same folder as the start-up video but a different file name, so the two
        ' videos are cached separately.
        Me.startDownload("http://www.vendor.example/cms/praesentation/GALRIVIK/Galrivik_HowToUse/Galrivik_HowToUse.mov", Application.StartupPath & "\Präsentationen\", "GALRIVIK.mov")
    End Sub

    Private Sub Welcome_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.check_HideWelcomeScreen.Checked = ObjectHandler.GlobaleVariablen.REG.getHideWelcomeScreen("false")
        Me.cmd_StartGALRIVIK.Focus()
    End Sub

    Private Sub Welcome_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a checked box is written. Unchecking it writes nothing, so a stored "True" stays in
        ' place.
        If Me.check_HideWelcomeScreen.Checked = True Then
            ObjectHandler.GlobaleVariablen.REG.setHideWelcomeScreen("True")
        End If

    End Sub

    Private Sub startDownload(ByVal link As String, ByVal speicherpfad As String, ByVal dateiname As String)
        Dim clsUtils As New clsUtils
        Dim helpRegistry As RegistryKey

        ' QuickTime counts as installed only if this key exists under the current user's hive.
        ' Without it, no download is attempted, even after the user chooses to fetch the player.
        helpRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Apple Computer, Inc.\QuickTime")
        If helpRegistry Is Nothing Then
            If clsUtils.showMessageYesNo("Um das Video wiedergeben zu können benötigen Sie den Apple Quicktime Player. Diese ist scheinbar nicht auf Ihrem System installiert. Soll die Wiedergabesoftware heruntergeladen werden?", "Download", "Quicktimeplayer herunterladen", "Software nicht herunterladen", MessageBoxStyle.Standard) = Windows.Forms.DialogResult.Yes Then
                System.Diagnostics.Process.Start("http://www.apple.com/de/quicktime/download/")
                Exit Sub
            End If
        Else
            If Not System.IO.Directory.Exists(speicherpfad) Then
                System.IO.Directory.CreateDirectory(speicherpfad)
            End If
            ' This is checked again after CreateDirectory so that a folder that still does not
            ' exist is reported instead of causing a failed download.
            If Not System.IO.Directory.Exists(speicherpfad) Then
                clsUtils.showMessageOK("Die Datei konnte nicht angelegt werden. Stellen Sie sicher, dass GALRIVIK über alle nötigen Rechte besitzt.", "Fehler")
            Else
                ' An existing file is opened directly, so once a video has been downloaded it is
                ' never fetched again.
                If System.IO.File.Exists(speicherpfad & dateiname) Then
                    System.Diagnostics.Process.Start(speicherpfad & dateiname)
                    Exit Sub
                End If
                Dim myDownload As New Download
                Try
                    Try
                        myDownload.Show()
                        clsUtils.setlocation(myDownload, Me)
                        myDownload.Update()
                        Call myDownload.DownloadItem(New System.Uri(link), dateiname, speicherpfad)
                        ' The file is opened only if the download left it on disk.
                        If System.IO.File.Exists(speicherpfad & dateiname) Then
                            System.Diagnostics.Process.Start(speicherpfad & dateiname)
                        End If
                    Catch ex As Exception
                        clsUtils.showMessageOK("Beim Download der Datei ist ein Fehler aufgetreten, bitte versuchen Sie es erneut oder wenden Sie sich an den DORDEREL Support.", "Fehler")
                    End Try
                Finally
                    ' The progress window is closed whether the download succeeded or failed.
                    myDownload.Close()
                    myDownload = Nothing
                End Try
            End If
        End If
    End Sub

    Private Sub startHTML(ByVal Link As String)

    End Sub

    Private Sub cmd_StartGALRIVIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_StartGALRIVIK.Click
        ' Closing raises FormClosing, which is where the hide-welcome choice is saved.
        Me.Close()


    End Sub
End Class
