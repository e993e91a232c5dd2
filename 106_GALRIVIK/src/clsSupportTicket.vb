' Wraps a SOAP ticket service client and also starts a remote-maintenance program. The constructor
' builds the client from getBinding and getEndpoint, both called with False, so the plain HTTP
' binding and address are used. Each public ticket method passes its arguments to the client with
' CERT placed first, and returns the service result unchanged. FernwartungStarten does not use the
' client: it downloads the remote-maintenance executable into the startup folder when the file is
' missing, then launches it if the file is present.
Imports GALRIVIK.BELLETRA_TICKETSYSTEM
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.ServiceModel.Channels
Imports [Quatero].Basis

Public Class clsSupportTicket
    ''' <summary>
    ''' Created once in the constructor and shared by all three ticket methods; nothing in this
    ''' class replaces it.
    ''' </summary>
    Dim objSOAP As BELLETRA_TICKETSYSTEM.BugzillaServiceSoapClient

    ''' <summary>
    ''' Sent as the first argument of every service call, ahead of the company and user ids.
    ''' </summary>
    Private Const CERT As String = "<SERVICE_CERTIFICATE>"
    Public Sub New()
        objSOAP = New BELLETRA_TICKETSYSTEM.BugzillaServiceSoapClient(getBinding(False), getEndpoint(False))
    End Sub
    Public Function BugZilla_GetPos(ByVal Firma As Integer, ByVal UserID As Integer, ByVal bug_id As Long) As BELLETRA_TICKETSYSTEM.GetPosResult
        BugZilla_GetPos = objSOAP.BugZilla_GetPos(CERT, Firma, UserID, bug_id)
    End Function
    Public Function BugZilla_SetStatus(ByVal Firma As Integer, ByVal UserID As Integer, ByVal bug_id As Long, ByVal bug_status As String, ByVal thetext As String) As BELLETRA_TICKETSYSTEM.SetStatusResult
        BugZilla_SetStatus = objSOAP.BugZilla_SetStatus(CERT, Firma, UserID, bug_id, bug_status, thetext)
    End Function
    Public Function BugZilla_Send(ByVal Firma As Integer, ByVal UserID As Integer, ByVal component_id As Integer, ByVal cf_info As String) As BELLETRA_TICKETSYSTEM.SendResult
        BugZilla_Send = objSOAP.BugZilla_Send(CERT, Firma, UserID, component_id, cf_info)
    End Function

    ''' <summary>
    ''' With isHTTPS False the binding keeps the BasicHttpBinding defaults, which have no security.
    ''' With True it uses transport security with no client or proxy credentials and also fills in
    ''' the message-level settings. The flag must match the one passed to getEndpoint.
    ''' </summary>
    Private Function getBinding(ByVal isHTTPS As Boolean) As System.ServiceModel.Channels.Binding
        Dim binding As New System.ServiceModel.BasicHttpBinding()

        If (isHTTPS) Then
            binding.Security.Mode = System.ServiceModel.BasicHttpSecurityMode.Transport
            binding.Security.Transport.ClientCredentialType = System.ServiceModel.HttpClientCredentialType.None
            binding.Security.Transport.ProxyCredentialType = System.ServiceModel.HttpProxyCredentialType.None
            binding.Security.Transport.Realm = ""
            binding.Security.Message.ClientCredentialType = System.ServiceModel.BasicHttpMessageCredentialType.UserName
            binding.Security.Message.AlgorithmSuite = System.ServiceModel.Security.SecurityAlgorithmSuite.Default
        End If

        Return binding
    End Function
    ''' <summary>
    ''' Picks the https or http address on the same port. The scheme must agree with the binding
    ''' from getBinding, because a binding without transport security rejects an https address.
    ''' </summary>
    Private Function getEndpoint(ByVal isHTTPS As Boolean) As System.ServiceModel.EndpointAddress
        Dim endpointAddress As System.ServiceModel.EndpointAddress
        Dim URL As String
        If (isHTTPS) Then
            URL = "https://tickets.example:6651/BugzillaService.asmx"
        Else
            URL = "http://tickets.example:6651/BugzillaService.asmx"
        End If

        endpointAddress = New System.ServiceModel.EndpointAddress(URL)

        Return endpointAddress
    End Function

    Public Sub FernwartungStarten(ByVal Mainform As Artikel_Suchen)
        Dim objUtil As New clsUtils
        ' Downloads only when the executable is absent. The main form stays disabled while the
        ' download form is up, so the user cannot work in it meanwhile.
        If System.IO.File.Exists("TeamViewer.exe") = False Then
            Dim frm As New Download
            objUtil.showPushInfo("Die Fernwartung wird zum ersten Mal verwendet, bitte warten Sie einen Moment bis die Konfiguration abgeschlossen ist.", 5)
            objUtil.setlocation(frm, Mainform)
            frm.Show()
            Mainform.Enabled = False
            frm.Update()
            ' Lets the newly shown download form paint before the blocking DownloadItem call
            ' starts.
            System.Windows.Forms.Application.DoEvents()
            If frm.DownloadItem(New Uri("http://www.vendor.example/download/XP/TeamViewer.exe"), "TeamViewer.exe", Application.StartupPath & "\") = False Then
                ' abbrechen tells a user cancel apart from a failed download, so each gets its own
                ' message.
                If frm.abbrechen = False Then
                    objUtil.showPushInfo("Fehler beim Download der Fernwartungssoftware. Programm kann nicht gestartet werden.", 20)
                Else
                    objUtil.showPushInfo("Der Download der Fernwartungssoftware wurde abgebrochen. Programm kann nicht gestartet werden.", 20)
                End If
            End If
            ' The download form is closed and the main form is re-enabled whether the download
            ' succeeded or not.
            frm.Close()
            frm = Nothing
            Mainform.Enabled = True
        End If
        ' Checked again so the program launches both when the file already existed and after a
        ' successful download; after a failed or cancelled download nothing starts.
        If System.IO.File.Exists("TeamViewer.exe") Then
            objUtil.showPushInfo("Die Fernwartung wurde gestartet." & vbNewLine & "Bitte teilen Sie dem Supportmitarbeiter ID und Passwort mit.", 10)
            System.Diagnostics.Process.Start("TeamViewer.exe")
        End If

    End Sub
End Class
