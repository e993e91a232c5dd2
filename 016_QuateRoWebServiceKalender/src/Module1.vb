Imports System.Web.Services.Protocols
Imports System.Diagnostics
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security

Module Module1

    Public Enum UrlTyp
        KalenderApi = 0
        MapsApi = 1
    End Enum

    Friend Const EvrovanZertifikat As String = "G1ZdeGy};14P"

    Public Sub ServiceInit(ByRef soap As SoapHttpClientProtocol, ByVal Evrovan_ServerNr As Integer, ByVal Typ As UrlTyp)
        ' Zertifikatsprüfung
        ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate

        ' Url
        Dim url As String = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, Typ)
        If url <> "" Then
            soap.Url = url
        End If
        ' Timeout
        soap.Timeout = GlobaleOptionen.EvrovanService_Timeout
    End Sub

    Public Function ValidateCertificate(ByVal sender As Object, ByVal certificate As X509Certificate, ByVal chain As X509Chain, ByVal sslPolicyErrors As SslPolicyErrors) As Boolean
        Debug.WriteLine("ValidateCertificate")
        Return sslPolicyErrors = SslPolicyErrors.None
    End Function

    Public Function EvrovanService_MakeSoapUrl(ByVal Evrovan_ServerNr As Integer, ByVal Typ As UrlTyp) As String
        Dim url As String = ""
        EvrovanService_MakeUrl(Evrovan_ServerNr, Typ, url)
        Return url
    End Function

    Private Sub EvrovanService_MakeUrl(ByVal Evrovan_ServerNr As Integer, ByVal Typ As Integer, ByRef url As String)

        If Evrovan_ServerNr > 24 Then
            ' TLS 1.1 und 1.2
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
        Else
            ' Default: TLS 1.0, 1.1 und 1.2
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
        End If

        Dim EvrovanURL_Part1 As String = ""
        Dim EvrovanURL_Part2 As String = ""

        ' Bestimme Url
        Select Case Evrovan_ServerNr
            Case 1
                ''''''''''''''''''
                ' Standard-Server zur Zeit ( 2 )
                ''''''''''''''''''

                ' URL zu Hause
                EvrovanURL_Part1 = "http://localhost:8080/SHKConnect/"
            Case 2
                ''''''''''''''''''
                ' Standard-Server zur Zeit
                ''''''''''''''''''

                EvrovanURL_Part1 = "https://calendar-host.example/EvrovanConnect/"
            Case 3
                ''''''''''''''''''''
                ' Standard-Server zur Zeit
                ''''''''''''''''''''

                EvrovanURL_Part1 = "http://calendar-host.example/EvrovanConnect/"
            Case 4
                ''''''''''''''''''
                ' Fehlermelder ruft an
                ''''''''''''''''''

                ' Diesen Block nur in Ausnahmefällen!

                ' beta von Connect
                EvrovanURL_Part1 = "https://calendar-host.example/EvrovanBeta/"
            Case 5
                ''''''''''''''''''
                ' Fehlermelder ruft an
                ''''''''''''''''''

                ' Diesen Block nur in Ausnahmefällen!

                ' beta von Connect
                EvrovanURL_Part1 = "http://calendar-host.example/EvrovanBeta/"
            Case 6
                EvrovanURL_Part1 = "http://dev-server.example/EvrovanWebService/"
            Case 7
                ''''''''''''''''''
                ' In Ausnahmefällen anstatt URL 8 in den FE-Programmen verwenden
                ''''''''''''''''''

                ' URL zum Ausliefern bzw. Auffordern zu ausliefern
                EvrovanURL_Part1 = "https://ftp.vendor-host.example:8443/SHKConnect/"
            Case 8
                ''''''''''''''''''
                ' Der Kunde hat KEINEN eigenen ftp-Server???
                ''''''''''''''''''

                ' Haben wir einen Store-and-Forward-Auftrag
                ' vorliegen, dann den EvrovanFtp wieder einschalten
                EvrovanURL_Part1 = "https://dev-server.example:8080/SHKConnect/"
            Case 9
                ''''''''''''''''''
                ' Bei Problemen mit dem Zertifikat URl 10 nehmen
                ''''''''''''''''''

                ' Noch kein Zertifikat der Certificate Authority im FE vorhanden
                ' oder das Zertifikat kann nicht vom Kunden akzeptiert werden
                ' Dann die URL auf http setzen
                EvrovanURL_Part1 = "http://dev-server.example:8080/SHKConnect/"
            Case 10
                ''''''''''''''''''
                ' Test-Server
                ''''''''''''''''''

                EvrovanURL_Part1 = "https://calendar-host.example/EvrovanTest/"
            Case 11
                ''''''''''''''''''
                ' Via VPN
                ''''''''''''''''''

                EvrovanURL_Part1 = "http://localhost:8080/SHKConnect/"
            Case 19
                ''''''''''''''''''
                ' Quatero 2.0
                ''''''''''''''''''
                EvrovanURL_Part1 = "http://web20.vendor-host.example/Evrovan20/"
            Case 20
                ''''''''''''''''''
                ' Quatero 2.0 https
                ''''''''''''''''''
                EvrovanURL_Part1 = "https://web20.vendor-host.example/Evrovan20/"
            Case Else
                ''''''''''''''''''
                ' Neuer Standard
                ''''''''''''''''''

                EvrovanURL_Part1 = "https://web" & Evrovan_ServerNr & ".vendor-host.example/Evrovan" & Evrovan_ServerNr & "/"

        End Select

        ' Der Dienst
        Select Case Typ
            Case UrlTyp.KalenderApi
                EvrovanURL_Part2 = "Kalender.asmx"
            Case UrlTyp.MapsApi
                EvrovanURL_Part2 = "Maps.asmx"
        End Select

        ' Gesamt-Url
        If EvrovanURL_Part1 <> "" Then
            url = EvrovanURL_Part1 & EvrovanURL_Part2
        End If

    End Sub

End Module
