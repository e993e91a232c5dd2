' STAND-IN: the printer API library that sends the pages of a List & Label preview to a Windows
' printer and tray (Windows printing can't be had here). It prints nothing: each page sent is
' recorded with the printer and tray chosen for it, and EndDoc ends the job.
Public Class clsPrinterAPI

    ''' <summary>The pages sent in this job: job name, printer, tray number and page.</summary>
    Public ReadOnly Property GedrucktePages As New List(Of String)

    Public Property AktJobBezeichnung As String = ""

    Private strDrucker As String = ""
    Private intSchacht As Short

    ''' <summary>Chooses the printer and tray for the pages that follow.</summary>
    Public Sub CheckPrinterSettingsAPI(ByVal Schachteinstellungen As Object, ByVal Drucker As String, ByVal SchachtNr As Short, ByVal Behinderung As Short)
        strDrucker = Drucker
        intSchacht = SchachtNr
    End Sub

    Public Sub PrintToLL(ByVal LLHandle As Integer, ByVal Seite As Integer)
        GedrucktePages.Add(AktJobBezeichnung & vbTab & strDrucker & vbTab & intSchacht & vbTab & Seite)
    End Sub

    Public Sub EndDoc()
        strDrucker = ""
    End Sub

End Class
