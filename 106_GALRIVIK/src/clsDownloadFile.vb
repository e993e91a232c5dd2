' Downloads files into the application startup folder through the Download form, and shows PDFs
' and some videos after download. Other videos and all audio stream through a MediaLoader window.
' A cover image is saved through a file dialog, and a URL's text can be fetched. DownloadByLink is
' the shared step, and it disables the main window while the blocking transfer runs.
Imports LibrasFTPDLL
Imports Quatero.Basis
Imports System.Net

Public Class clsDownloadFile

  Private lastDownloadedFile As String = ""
  Private objutil As New clsUtils

  ''' <summary>
  ''' pfad is a path relative to Application.StartupPath, where the file lands.
  ''' </summary>
  Private Sub DownloadByLink(ByVal link As String, ByVal pfad As String)

    Dim objDownload As Download

    objDownload = New Download()
    Dim objutil As New clsUtils

    Try
      objutil.setlocation(objDownload, MainForm)
      objDownload.Show()
      ' Update paints the progress form before the blocking DownloadItem call holds the UI thread.
      objDownload.Update()
      MainForm.Enabled = False
      objDownload.DownloadItem(New Uri(link), pfad, Application.StartupPath & "\")
      MainForm.Enabled = True
    Catch ex As Exception
      MainForm.InfoLeisteSetzen("Beim Download der Datei ist ein Fehler aufgetreten, bitte versuchen Sie es erneut oder wenden Sie sich an den DORDEREL Support.", HinweisTyp.Bad)
    Finally
      objDownload.Close()
      objutil = Nothing
      objDownload = Nothing
      ' Re-enabling in Finally keeps the main window from staying locked when the download throws.
      MainForm.Enabled = True
    End Try

  End Sub

  Public Sub downloadPDF(ByVal link As String)
    Try


      MainForm.InfoLeisteSetzen("Einen Moment, die Datei wird heruntergeladen.....", HinweisTyp.Vorsicht)
      DownloadByLink(link, "leseprobe.pdf")

      ' Success is judged only by the file existing afterwards, so a leseprobe.pdf left from an
      ' earlier run also counts.
      If IO.File.Exists(Application.StartupPath & "\leseprobe.pdf") Then
        Process.Start("explorer", Application.StartupPath & "\leseprobe.pdf")
        MainForm.InfoLeisteSetzen("Die PDF-Datei wurde erfolgreich heruntergeladen.", HinweisTyp.Ok)
      Else
        MainForm.InfoLeisteSetzen("Fehler beim Herunterladen der PDF Datei.", HinweisTyp.Bad)
      End If
    Catch ex As Exception

    End Try
  End Sub

  Public Sub downloadCover(ByVal link As String)

    ' Saves into the Cover subfolder of the startup folder.
    DownloadByLink(link, "Cover\Cover.jpg")

  End Sub

  Public Sub SaveCover(ByVal img As Image)
    SaveImageToHDD(img)
  End Sub
  Public Sub SaveCoverToSpecifiedPath(ByVal img As Image, ByVal Path As String)

  End Sub
  Public Sub downloadVideo(ByVal link As String)
    ' Any link containing ".FLV" in any letter case asks first, then downloads and opens the file
    ' with its default program. All other links are streamed.
    If UCase(link).Contains(".FLV") Then

      If objutil.showMessageYesNo("Das angebotene Videomaterial hat ein nicht untersütztes Videoformat. Soll GALRIVIK versuchen das Video dennoch herunterzuladen und mit dem Standardprogramm zu öffnen?", "Videoformat unbekannt", "Video herunterladen", "Nicht herunterladen", MessageBoxStyle.Standard) = vbYes Then
        DownloadByLink(link, "Video.flv")
        If IO.File.Exists(Application.StartupPath & "\Video.flv") Then
          Process.Start(Application.StartupPath & "\Video.flv")
        End If
      End If
    Else

      Dim objAudioplayer As New MediaLoader
      objAudioplayer.Show()
      objAudioplayer.initVideoStream(link, False)
    End If
  End Sub

  Public Sub downloadAudio(ByVal link As String, ByVal parent As Quatero.Basis.Forms.EvrovanForm)
    Dim objutil As New clsUtils
    Dim objAudioplayer As New MediaLoader
    ' Places the player relative to the given parent form before showing it.
    objutil.setlocation(objAudioplayer, parent)

    objAudioplayer.Show()
    objAudioplayer.initAudioStream(link)
  End Sub


  Private Sub SaveImageToHDD(ByVal img As Image, Optional ByVal path As String = "")
    Dim saveDialog As New SaveFileDialog
    Try
      saveDialog.FileName = "Cover.jpg"
      saveDialog.Filter = "jpg Dateien (*.jpg)|*.jpg|All files (*.*)|*.*"
      If saveDialog.ShowDialog() = DialogResult.OK AndAlso Not saveDialog.FileName Is Nothing Then
        ' Image.Save(String) writes in the image's own format, not one taken from the chosen
        ' extension.
        img.Save(saveDialog.FileName)
      End If
    Catch ex As Exception
      MainForm.InfoLeisteSetzen("Fehler beim Speichern des Coverbildes", HinweisTyp.Bad)
    End Try
  End Sub

  Public Function DownloadUrlToString(ByVal URL As String) As String
    Dim result As String
    Dim wc As WebClient = New WebClient()

    result = ""
    Try
      result = wc.DownloadString(URL)
    Catch ex As Exception
      ' Every failure gives "", the same as an empty page.
      result = ""
    End Try

    Return result
  End Function

End Class
