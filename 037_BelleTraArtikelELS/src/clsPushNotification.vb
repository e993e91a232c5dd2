''' <summary>
''' Queues a push notice onto the UI thread of a given form, so callers on any thread can show a
''' PushInfo. Show stores the text and duration, then BeginInvoke runs ShowThreaded on that form's
''' thread. ShowThreaded builds a fresh PushInfo and picks the plain or the download overload. The
''' shared showPushInfo methods create a new instance per call, so download settings from one notice
''' never carry into another.
''' </summary>
Public Class clsPushNotification

    Delegate Sub Delegate_ShowMessage()
    Dim m_anzeigeDauer As Integer = 10
    Dim m_Message As String = String.Empty
    Dim m_mainform As Form

    Dim m_DownloadURL As String = String.Empty
    Dim m_Download_ButtonText As String = String.Empty
    ''' <summary>
    ''' Set only by the download overload of Show and never reset, so later plain Show calls on the
    ''' same instance still show the download button.
    ''' </summary>
    Dim m_ActivateDownload As Boolean = False

    Public Sub New(ByRef mainform As Form)
        m_mainform = mainform

    End Sub

    Public ShowMessage As Delegate_ShowMessage

    Public Shadows Sub Show(ByVal Nachricht As String, ByVal anzeigeDauer As Integer)
        ' ----------------------------------------------------------------------------------------------------------------
        ' Anzeige einer Language Push Nachricht
        ' ----------------------------------------------------------------------------------------------------------------
        m_anzeigeDauer = anzeigeDauer
        ' An empty text ends the call silently, after the duration has already been stored (and,
        ' through the download overload, the download fields too).
        If Nachricht <> "" Then m_Message = Nachricht Else Exit Sub

        Try
            ShowMessage = New Delegate_ShowMessage(AddressOf ShowThreaded)
            ' BeginInvoke queues the delegate and returns at once. Any exception it raises, such
            ' as when the form has no window handle yet, is swallowed and nothing appears.
            Me.m_mainform.BeginInvoke(ShowMessage)
        Catch ex As Exception

        End Try

    End Sub

    Public Shadows Sub Show(ByVal Nachricht As String, ByVal anzeigeDauer As Integer, ByVal DownloadURL As String, ByVal Download_ButtonText As String)
        ' ----------------------------------------------------------------------------------------------------------------
        ' Anzeige einer Language Push Nachricht mit Download
        ' ----------------------------------------------------------------------------------------------------------------
        m_DownloadURL = DownloadURL
        m_Download_ButtonText = Download_ButtonText
        m_ActivateDownload = True

        Me.Show(Nachricht, anzeigeDauer)

    End Sub

    Private Sub ShowThreaded()
        ' ----------------------------------------------------------------------------------------------------------------
        ' Anzeige einer Language Push Nachricht (Threaded)
        ' ----------------------------------------------------------------------------------------------------------------
        Dim frmPushInfo As New PushInfo
        ' Runs on the main form's thread, so the new PushInfo belongs to that thread's message
        ' loop. A showPushInfo call with a URL and a button text takes the four-argument branch.
        If m_ActivateDownload Then
            frmPushInfo.showMessage(m_Message, m_anzeigeDauer, m_DownloadURL, m_Download_ButtonText)
        Else
            frmPushInfo.showMessage(m_Message, m_anzeigeDauer)
        End If
    End Sub

#Region "shared Member"

    Public Shared Sub showPushInfo(ByVal Message As String, ByVal StartFormular As Form, Optional ByVal AnzeigeDauer As Integer = 10)
        ' ----------------------------------------------------------------------------------------------------------------
        ' Anzeige einer Infonachricht
        ' ----------------------------------------------------------------------------------------------------------------
        Dim pushinfo As New clsPushNotification(StartFormular)
        pushinfo.Show(Message, AnzeigeDauer)

    End Sub

    Public Shared Sub showPushInfo(ByVal Message As String, ByVal StartFormular As Form, ByVal DownloadURL As String, ByVal Download_ButtonText As String, Optional ByVal AnzeigeDauer As Integer = 10)
        ' ----------------------------------------------------------------------------------------------------------------
        ' Anzeige einer Infonachricht
        ' ----------------------------------------------------------------------------------------------------------------
        Dim pushinfo As New clsPushNotification(StartFormular)
        pushinfo.Show(Message, AnzeigeDauer, DownloadURL, Download_ButtonText)

    End Sub

#End Region

End Class
