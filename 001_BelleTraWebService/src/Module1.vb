''' <summary>
''' Builds the SOAP endpoint address for a numbered server and prepares a SOAP client proxy with it.
''' ServiceInit installs a process-wide certificate check, gets the address from
''' Service_MakeSoapUrl, which fills a string through Service_MakeUrl, and sets a fixed timeout. An
''' unlisted server number yields an empty address, so the proxy keeps its current Url.
''' </summary>
Module Module1
    Public Enum UrlTyp
        SOAP
    End Enum

    Private Const Version As Integer = 1
    Private Const Zertifikat_dorderel As String = "CERTIFICATE_PASSWORD"

    ''' <summary>
    ''' Milliseconds, as SoapHttpClientProtocol.Timeout expects, so 1800000 ms is 30 minutes.
    ''' </summary>
    Public Const Service_Timeout As Integer = 1800000

    Public Sub ServiceInit(ByRef soap As System.Web.Services.Protocols.SoapHttpClientProtocol, Evrovan_ServerNr As Integer, Typ As UrlTyp)
        ' ServicePointManager holds one global callback, so every HTTPS connection in the process
        ' uses ValidateCertificate after this call.
        System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateCertificate)
        Dim url As String = Service_MakeSoapUrl(Evrovan_ServerNr, Typ)
        If url <> "" Then
            soap.Url = url
        End If
        soap.Timeout = Service_Timeout
    End Sub

    Public Function ValidateCertificate(sender As Object, certificate As Security.Cryptography.X509Certificates.X509Certificate, chain As Security.Cryptography.X509Certificates.X509Chain, sslPolicyErrors As Net.Security.SslPolicyErrors) As Boolean
        ' return true if the server certificate is ok
        System.Diagnostics.Debug.WriteLine("ValidateCertificate")
        ' Accepts the certificate only when the platform reports no policy errors, so any name or
        ' chain error rejects the connection.
        Return sslPolicyErrors = Net.Security.SslPolicyErrors.None
    End Function


    Public Function Service_MakeSoapUrl(ServerNr As WebService.ServerNrEnum, Typ As UrlTyp) As String
        Dim url As String = ""
        Service_MakeUrl(ServerNr, Typ, url)
        Return url
    End Function

    Private Sub Service_MakeUrl(ServerNr As WebService.ServerNrEnum, ByVal Typ As Integer, ByRef url As String)
        Dim server As String = ""
        Select Case ServerNr
            Case 1  'dorderelServer (lokal)
                server = "http://localhost:8080/dorderel/"

            ' Case 2 and unlisted numbers leave server empty, so url stays unchanged.
            Case 2  'dorderelServer (Keine Zertifikate)

            Case 3  'dorderelServer (Modem des Web-Servers)
                server = "http://server3.example/dorderel/"
            Case 5 'dorderel-Newserver  1+1
                server = "http://ws1.example/dorderel/"
            Case 6 'dorderel-Newserver  1+1, SSL ERforderlich
                server = "https://ws1.example/dorderel/"
        End Select
        Dim HostFile As String = ""
        Select Case Typ
            Case UrlTyp.SOAP
                HostFile = "dorderel.asmx"
        End Select
        If server <> "" Then
            url = server & HostFile
        End If
    End Sub

End Module
