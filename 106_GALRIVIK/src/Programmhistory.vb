''' <summary>
''' Downloads an HTML version history over HTTP and shows it in the form's embedded browser. The
''' constructor flag decides whether the Load event fetches it at once or waits for a caller to
''' invoke loadHistory. getVersionHistory does the blocking fetch, and loadHistory puts its result
''' on screen.
''' </summary>
Public Class Programmhistory

    Dim strURL As String = "http://www.updates.example/download/XP/GALRIVIK/history_new.html"
    Dim strHistory As String = ""

    Dim blnInstantLoad As Boolean



    Sub New(ByVal instantLoad As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        blnInstantLoad = instantLoad

    End Sub

    Function getVersionHistory() As String
        Dim oStream As System.IO.Stream
        Dim oStreamReader As System.IO.StreamReader
        Dim oWeb As Net.WebRequest
        Dim strResult As String
        Dim oPageUri As Uri = New Uri(strURL)
        strResult = ""

        ' Lets the form paint before the request blocks the UI thread for up to the 10-second
        ' timeout. Any failure yields an empty string, so the browser then shows a blank page.
        Application.DoEvents()
        Try
            oWeb = System.Net.WebRequest.Create(oPageUri)
            oWeb.Timeout = 10000
            oStream = oWeb.GetResponse.GetResponseStream()
            oStreamReader = New System.IO.StreamReader(oStream, System.Text.Encoding.UTF7)
            strResult = oStreamReader.ReadToEnd
            oStreamReader.Close()

            oStream.Close()
        Catch ex As Exception
            strResult = ""
        End Try
        'Return Code
        Return strResult
    End Function

    Sub loadHistory()

        strHistory = Me.getVersionHistory

        Me.WebHistory.DocumentText = strHistory

        Me.WebHistory.Focus()
    End Sub

    Private Sub Programmhistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If blnInstantLoad = True Then
            Application.DoEvents()
            Me.loadHistory()
        End If
    End Sub

End Class
