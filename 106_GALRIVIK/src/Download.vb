' From the caller's view, a download runs synchronously. DownloadItem starts WebClient's
' asynchronous download and then spins, pumping window messages, until the completed handler sets
' blnFertig. The progress handler, the completed handler and the cancel button all run through
' that message loop. The completed handler alone sets the result, through blnErfolg.
Imports System.Net

''' <summary>
''' Download window: loads one file from the web into a local folder and shows the progress; the
''' user can cancel (abbrechen is then True).
''' </summary>
Public Class Download
    Inherits Form

    Private WithEvents cmdAbbrechen As New Button With {.Text = "Abbrechen", .Dock = DockStyle.Bottom}
    Private lblDatei As New Label With {.Dock = DockStyle.Top, .Height = 30}
    Private pbFortschritt As New ProgressBar With {.Dock = DockStyle.Top}
    Private WithEvents objClient As WebClient
    Private blnFertig As Boolean
    Private blnErfolg As Boolean

    Public Property abbrechen As Boolean

    Public Sub New()
        Me.Text = "Download"
        Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Me.ClientSize = New Size(360, 90)
        Me.Controls.AddRange(New Control() {cmdAbbrechen, pbFortschritt, lblDatei})
    End Sub

    ''' <summary>Loads quelle as zielordner\dateiname; True when the file arrived completely.</summary>
    Public Function DownloadItem(ByVal quelle As Uri, ByVal dateiname As String, ByVal zielordner As String) As Boolean
        ' Backslashes become the platform's separator, so a dateiname of a\b.pdf lands in
        ' subfolder a on any system. CreateDirectory then makes that folder and does nothing if it
        ' exists.
        Dim ziel As String = IO.Path.Combine(zielordner.Replace("\", IO.Path.DirectorySeparatorChar), dateiname.Replace("\", IO.Path.DirectorySeparatorChar))
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(ziel))
        lblDatei.Text = dateiname
        ' The flags are reset so that a second call on the same window doesn't return at once with
        ' the last result.
        abbrechen = False : blnFertig = False : blnErfolg = False
        objClient = New WebClient
        objClient.DownloadFileAsync(quelle, ziel)
        Do Until blnFertig
            ' Without DoEvents the completed and click events could not run, and the loop would
            ' never end.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return blnErfolg
    End Function

    Private Sub objClient_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles objClient.DownloadProgressChanged
        pbFortschritt.Value = e.ProgressPercentage
    End Sub

    Private Sub objClient_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles objClient.DownloadFileCompleted
        ' A cancel also ends here, with e.Cancelled set, so a cancelled or failed download returns
        ' False.
        blnErfolg = e.Error Is Nothing AndAlso Not e.Cancelled
        blnFertig = True
    End Sub

    Private Sub cmdAbbrechen_Click(sender As Object, e As EventArgs) Handles cmdAbbrechen.Click
        abbrechen = True
        If objClient IsNot Nothing Then objClient.CancelAsync()
    End Sub

End Class
