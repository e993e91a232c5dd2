' Exposes SQL Server CLR stored procedures that call external SOAP services for SMS login and
' sending, issue tickets, shopping-basket sessions, company and file lists, plus a file import.
' The SMS and Bugzilla procedures replace the process-wide ServicePointManager certificate
' callback with ValidateCertificate, call a generated proxy and then put the previous callback
' back. Service addresses come from EvrovanService_MakeUrl, which combines a server number and a
' UrlTyp, and ServiceInit applies that address, a timeout and an optional proxy to a SOAP client.
' Results go back to SQL through ByRef output parameters or as result sets streamed over
' SqlContext.Pipe, and local failures use rc values -1 or 10000 to 10002.
Imports System
Imports Microsoft.SqlServer.Server
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Web.Services
Imports System.XML
Imports System.Net

Partial Public Class BrinoTec

#Region "EvrovanWebservice"
    ' Produktiv
    Private Const EvrovanSMSDienstZertifikat = "SMS_SERVICE_CERTIFICATE_PLACEHOLDER"
    ''' <summary>
    ''' Certificate string passed as the first argument to every EvrovanConnectService call in this
    ''' class, while the SMS version-2 calls use EvrovanSMSDienstZertifikat instead.
    ''' </summary>
    Private Const EvrovanZertifikat = "SERVICE_CERTIFICATE_PLACEHOLDER"
    ''' <summary>
    ''' ServiceInit raises DefaultConnectionLimit to this value only when the current limit is
    ''' lower, whereas EvrovanService_MakeSession assigns it unconditionally, which can also lower a
    ''' higher limit.
    ''' </summary>
    Private Const ConnectionLimit = 48

    ''' <summary>
    ''' Configures a SOAP client before use: a raised connection limit, the shared certificate
    ''' callback, the endpoint built from server number and Typ, the timeout and an optional proxy.
    ''' The client is changed only through its properties, so ByRef has no effect on which object
    ''' the caller holds.
    ''' </summary>
    Public Shared Sub ServiceInit(ByRef soap As Web.Services.Protocols.SoapHttpClientProtocol, ByVal Evrovan_ServerNr As Integer, ByVal Typ As UrlTyp)
        ' Verbindungsanzahl erhöhen....
        If System.Net.ServicePointManager.DefaultConnectionLimit < ConnectionLimit Then
            ' DefaultConnectionLimit is per process and only affects service points created after
            ' the change, so the old and new values are traced for diagnosis.
            Debug.WriteLine("DefaultConnectionLimit: " & System.Net.ServicePointManager.DefaultConnectionLimit)
            Debug.WriteLine("Setze DefaultConnectionLimit auf " & ConnectionLimit)
            System.Net.ServicePointManager.DefaultConnectionLimit = ConnectionLimit
        End If
        '''Zertifikat
        Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateCertificate)

        ' Every server number yields a non-empty base address in EvrovanService_MakeUrl, so url is
        ' always non-empty here; an unknown Typ gives the bare base address with no service file
        ' appended.
        Dim url As String = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, Typ)
        If url <> "" Then soap.Url = url
        ' EvrovanService_Timeout is applied on every init, so a caller that needs a different
        ' timeout must set it after ServiceInit.
        soap.Timeout = EvrovanService_Timeout

        ' The proxy comes from VorgabenClass; when it returns Nothing the client keeps whatever
        ' proxy it already had. The settings object is closed straight after the read.
        Dim vorgaben As New VorgabenClass
        Dim proxy As System.Net.WebProxy = vorgaben.WebProxy
        If Not (proxy Is Nothing) Then soap.Proxy = proxy
        vorgaben.Close()
    End Sub
#End Region

#Region "Datanorm"
    ''' <summary>
    ''' Thin SQL entry point that sets both flags on a Datanorm reader before Einlesen runs, so the
    ''' import of DateiName happens with those options in effect.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub NETDatanormEinlesen(ByVal DateiName As String, ByVal Truncate As Boolean, ByVal CheckOnly As Boolean)
        Dim dn As New Datanorm
        dn.CheckOnly = CheckOnly
        dn.Truncate = Truncate
        dn.Einlesen(DateiName)

    End Sub
#End Region


#Region "Login"


    ''' <summary>
    ''' Returns the service's user ID for the given login. SMSVersion2Aktiv picks the backend:
    ''' version 2 sends the SMS certificate and reads a LoginResult, where no result object maps to
    ''' UserID -1; the older service fills UserID itself through its ByRef parameter.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub SMS_Login(ByVal Username As String, _
                             ByVal Password As String, _
                             ByRef UserID As SqlInt32)

        ' Version 2 Cert aktivierung
        Dim oldcb As System.Net.Security.RemoteCertificateValidationCallback = Net.ServicePointManager.ServerCertificateValidationCallback
        ' The callback is process-wide, so until it is restored at the end every outgoing TLS
        ' connection in the app domain is checked by ValidateCertificate.
        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate

        Dim vorgaben As New VorgabenClass
        ' VB is case-insensitive, so Vorgaben here is the same local variable as vorgaben above;
        ' the setting is read once and the object closed before any network call.
        Dim sms2 As Boolean = Vorgaben.SMSVersion2Aktiv
        vorgaben.Close()

        If sms2 Then
            Dim service As New Global.BrinoTec.de.quatero.smsdienst.SMS_Service()
            Dim res As Global.BrinoTec.de.quatero.smsdienst.LoginResult = service.SMS_Login(EvrovanSMSDienstZertifikat, Username, Password)
            If Not (res Is Nothing) Then
                ' UserID comes straight from the result object, so a login the service rejects
                ' yields whatever ID the service sends back, not necessarily -1.
                UserID = res.UserID
            Else
                UserID = -1
            End If
        Else
            Dim service As New Global.BrinoTec.de.quatero.ftp.evrovan
            ' The older backend uses a fixed endpoint and fixed SOAP credentials, independent of
            ' the user being logged in.
            service.Url = "https://ftp.vendor.example/sql"
            Dim myCred As New NetworkCredential
            myCred.UserName = "soap"
            myCred.Password = "PASSWORD_PLACEHOLDER"

            Dim myCrds As New CredentialCache
            ' CredentialCache matches on URI prefix and scheme, so these credentials are offered
            ' only for NTLM challenges on addresses under that host.
            myCrds.Add(New Uri("https://ftp.vendor.example"), "NTLM", myCred)
            service.Credentials = myCrds
            service.SMS_Login(Username, Password, UserID)
        End If
        ' und zurücksetzen

        Net.ServicePointManager.ServerCertificateValidationCallback = oldcb
    End Sub

#End Region


#Region "SMS"


    ''' <summary>
    ''' Sends one SMS via the backend selected by SMSVersion2Aktiv, in the same way as SMS_Login,
    ''' and reports the service's return code and message through rc and FehlerTxt.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub SMS_Send(ByVal Username As String, _
                             ByVal Password As String, _
                             ByVal TelefonNr As String, _
                             ByVal SenderNr As String, _
                             ByVal Nachricht As String, _
                             ByRef rc As SqlInt32, _
                             ByRef FehlerTxt As SqlString)

        ' Version 2 Cert aktivierung
        Dim oldcb As System.Net.Security.RemoteCertificateValidationCallback = Net.ServicePointManager.ServerCertificateValidationCallback
        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate

        Dim vorgaben As New VorgabenClass
        Dim sms2 As Boolean = Vorgaben.SMSVersion2Aktiv
        vorgaben.Close()

        If sms2 Then
            Dim service As New Global.BrinoTec.de.quatero.smsdienst.SMS_Service()
            ' The v2 call carries the SMS certificate first and then the user's own credentials,
            ' number, sender and text unchanged.
            Dim res As Global.BrinoTec.de.quatero.smsdienst.SendResult = service.SMS_Send(EvrovanSMSDienstZertifikat, Username, Password, TelefonNr, SenderNr, Nachricht)
            If Not (res Is Nothing) Then
                rc = res.ReturnCode
                FehlerTxt = res.ReturnMessage
            Else
                ' No result object from the v2 service is reported as rc -1 with a generic
                ' message, matching the convention in SMS_Login.
                rc = -1
                FehlerTxt = "Unbekannter Fehler"
            End If
        Else
            Dim service As New Global.BrinoTec.de.quatero.ftp.evrovan
            service.Url = "https://ftp.vendor.example/sql"
            Dim myCred As New NetworkCredential
            myCred.UserName = "soap"
            myCred.Password = "PASSWORD_PLACEHOLDER"

            Dim myCrds As New CredentialCache
            myCrds.Add(New Uri("https://ftp.vendor.example"), "NTLM", myCred)
            service.Credentials = myCrds
            ' On the older backend rc and FehlerTxt are passed ByRef, so the proxy writes the
            ' outcome directly into the procedure's output parameters.
            service.SMS_Send(Username, Password, TelefonNr, SenderNr, Nachricht, rc, FehlerTxt)

        End If
        ' und zurücksetzen
        Net.ServicePointManager.ServerCertificateValidationCallback = oldcb

    End Sub
#End Region

    ''' <summary>
    ''' Unlike SMS_Login and SMS_Send, this always calls the version-2 SMS service and does not read
    ''' SMSVersion2Aktiv.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub SMS_SendUmstellungsAntrag(ByVal Username As String, _
                             ByVal Password As String, _
                             ByRef rc As SqlInt32, _
                             ByRef FehlerTxt As SqlString)


        ' Version 2 Cert aktivierung
        Dim oldcb As System.Net.Security.RemoteCertificateValidationCallback = Net.ServicePointManager.ServerCertificateValidationCallback
        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate


        Dim service As New Global.BrinoTec.de.quatero.smsdienst.SMS_Service
        Dim res As Global.BrinoTec.de.quatero.smsdienst.BaseResult = service.SMS_SendUmstellungsAntrag(EvrovanSMSDienstZertifikat, Username, Password)
        If Not (res Is Nothing) Then
            ' BaseResult carries only a return code and message; no result object maps to -1 and
            ' the generic error text.
            rc = res.ReturnCode
            FehlerTxt = res.ReturnMessage
        Else
            rc = -1
            FehlerTxt = "Unbekannter Fehler"
        End If

        Net.ServicePointManager.ServerCertificateValidationCallback = oldcb
    End Sub

#Region "Bugzilla"
    ''' <summary>
    ''' Creates a ticket through the older SOAP backend only; bug_id, AnzVorher, rc and FehlerTxt
    ''' are all filled in by the proxy through ByRef.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub Bugzilla_Send(ByVal Firma As Integer, _
                                    ByVal UserID As Integer, _
                                    ByVal component_id As Integer, _
                                    ByVal cf_info As String, _
                                    ByRef bug_id As SqlInt64, _
                                    ByRef AnzVorher As SqlInt32, _
                                    ByRef rc As SqlInt32, _
                                    ByRef FehlerTxt As SqlString)

        Dim oldcb As System.Net.Security.RemoteCertificateValidationCallback = Net.ServicePointManager.ServerCertificateValidationCallback
        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate

        Dim service As New Global.BrinoTec.de.quatero.ftp.evrovan
        service.Url = "https://ftp.vendor.example/sql"
        Dim myCred As New NetworkCredential
        myCred.UserName = "soap"
        myCred.Password = "PASSWORD_PLACEHOLDER"

        Dim myCrds As New CredentialCache
        myCrds.Add(New Uri("https://ftp.vendor.example"), "NTLM", myCred)
        service.Credentials = myCrds

        ' Firma and UserID are passed along unchanged so the service can attribute the ticket;
        ' this procedure checks none of the arguments itself.
        service.BugZilla_Send(Firma, UserID, component_id, cf_info, bug_id, AnzVorher, rc, FehlerTxt)

        Net.ServicePointManager.ServerCertificateValidationCallback = oldcb

    End Sub

    ''' <summary>
    ''' Queries an existing ticket by bug_id through the same backend and returns AnzVorher together
    ''' with the status code and message.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub Bugzilla_GetPos(ByVal Firma As Integer, _
                                    ByVal UserID As Integer, _
                                    ByVal bug_id As SqlInt64, _
                                    ByRef AnzVorher As SqlInt32, _
                                    ByRef rc As SqlInt32, _
                                    ByRef FehlerTxt As SqlString)

        Dim oldcb As System.Net.Security.RemoteCertificateValidationCallback = Net.ServicePointManager.ServerCertificateValidationCallback
        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate

        Dim service As New Global.BrinoTec.de.quatero.ftp.evrovan
        service.Url = "https://ftp.vendor.example/sql"
        Dim myCred As New NetworkCredential
        myCred.UserName = "soap"
        myCred.Password = "PASSWORD_PLACEHOLDER"

        Dim myCrds As New CredentialCache
        myCrds.Add(New Uri("https://ftp.vendor.example"), "NTLM", myCred)
        service.Credentials = myCrds

        service.BugZilla_GetPos(Firma, UserID, bug_id, AnzVorher, rc, FehlerTxt)

        Net.ServicePointManager.ServerCertificateValidationCallback = oldcb

    End Sub

    ''' <summary>
    ''' Sets a ticket's status and adds thetext through the same backend; the setup is identical to
    ''' Bugzilla_Send, only the proxy method differs.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub Bugzilla_SetStatus(ByVal Firma As Integer, _
                                    ByVal UserID As Integer, _
                                    ByVal bug_id As SqlInt64, _
                                    ByVal bug_status As String, _
                                    ByVal thetext As String, _
                                    ByRef AnzVorher As SqlInt32, _
                                    ByRef rc As SqlInt32, _
                                    ByRef FehlerTxt As SqlString)
        Dim oldcb As System.Net.Security.RemoteCertificateValidationCallback = Net.ServicePointManager.ServerCertificateValidationCallback
        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate

        Dim service As New Global.BrinoTec.de.quatero.ftp.evrovan
        service.Url = "https://ftp.vendor.example/sql"
        Dim myCred As New NetworkCredential
        myCred.UserName = "soap"
        myCred.Password = "PASSWORD_PLACEHOLDER"

        Dim myCrds As New CredentialCache
        myCrds.Add(New Uri("https://ftp.vendor.example"), "NTLM", myCred)
        service.Credentials = myCrds

        service.BugZilla_SetStatus(Firma, UserID, bug_id, bug_status, thetext, AnzVorher, rc, FehlerTxt)

        Net.ServicePointManager.ServerCertificateValidationCallback = oldcb

    End Sub

#End Region


#Region "EvrovanService"
    ''' <summary>
    ''' Accepts a server certificate exactly when the framework found no SSL policy errors, so name
    ''' mismatches, missing certificates and chain errors all reject. Its result is the same as
    ''' default validation, plus a debug trace on each check.
    ''' </summary>
    Private Shared Function ValidateCertificate(ByVal sender As Object, ByVal certificate As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        Debug.WriteLine("ValidateCertificate")
        Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Function
    ''' <summary>
    ''' Builds the address of one service from a server number and a service type and returns it
    ''' through url. It also sets SecurityProtocol process-wide to TLS 1.0, 1.1 and 1.2 before
    ''' anything else, which affects every later connection, not only this service.
    ''' </summary>
    <Microsoft.SqlServer.Server.SqlProcedure()> _
    Public Shared Sub EvrovanService_MakeUrl(ByVal Evrovan_ServerNr As Integer, ByVal Typ As Integer, ByRef url As String)
        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12 Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls


        Dim baseUrl As String = ""
        ' Numbers 1 to 11, 19 and 20 map to fixed hosts; 19 and 20 share the same host, 19 over
        ' plain HTTP and 20 over HTTPS.
        Select Case Evrovan_ServerNr
            Case 1
                baseUrl = "http://ftp.vendor.example:8080/SHKConnect/"
            Case 2
                baseUrl = "https://hosting.vendor.example/EvrovanConnect/"
            Case 3
                baseUrl = "http://hosting.vendor.example/EvrovanConnect/"
            Case 4
                baseUrl = "https://hosting.vendor.example/EvrovanBeta/"
            Case 5
                baseUrl = "http://hosting.vendor.example/EvrovanBeta/"
            Case 6
                baseUrl = "http://devhost.example/EvrovanWebService/"
            Case 7
                baseUrl = "https://ftp.vendor.example:8443/SHKConnect/"
            Case 8
                baseUrl = "https://devhost.example:8080/SHKConnect/"
            Case 9
                baseUrl = "http://devhost.example:8080/SHKConnect/"

            Case 10
                ' Evrovan-Test
                baseUrl = "https://hosting.vendor.example/EvrovanTest/"
            Case 11
                ' Local Webserver
                baseUrl = "http://localhost:8080/SHKConnect/"
            Case 19
                baseUrl = "http://web20.vendor.example/Evrovan20/"
            Case 20
                baseUrl = "https://web20.vendor.example/Evrovan20/"


            Case Else
                ' All other numbers, including 12 to 18, 21 and above, zero and negatives, follow
                ' a pattern: for 25 the host label becomes web25 and the path segment Evrovan25,
                ' and for -1 the text is web-1.
                baseUrl = "https://web" + Evrovan_ServerNr.ToString + ".vendor.example/Evrovan" + Evrovan_ServerNr.ToString + "/"
        End Select

        Dim servicename As String = ""
        ' Typ arrives as an Integer and is compared with the UrlTyp members; an unmatched value
        ' leaves servicename empty.
        Select Case Typ
            Case UrlTyp.EvrovanConnect
                servicename = "EvrovanConnect.asmx"
            Case UrlTyp.ArtikelDeeplLink
                servicename = "ArtikelDeepLink.aspx"
            Case UrlTyp.EvrovanMareon
                servicename = "EvrovanMareon.asmx"
            Case UrlTyp.Stundenbericht
                servicename = "Stundenbericht.asmx"
            Case UrlTyp.NotebookAbgleich
                servicename = "NotebookAbgleich.asmx"
            Case Else

        End Select
        ' Because every branch above sets baseUrl, url is always overwritten and any value the
        ' caller passed in is ignored.
        If baseUrl <> "" Then url = baseUrl + servicename

    End Sub

    ''' <summary>
    ''' Wraps the ByRef procedure as a function for internal callers, starting from an empty url.
    ''' </summary>
    Private Shared Function EvrovanService_MakeSoapUrl(ByVal Evrovan_ServerNr As Integer, ByVal Typ As UrlTyp) As String

        Dim url As String = ""
        EvrovanService_MakeUrl(Evrovan_ServerNr, Typ, url)
        Return url

    End Function


    ''' <summary>
    ''' Opens a basket session on the chosen server and returns SessionID, URL and rc. The basket is
    ''' optional XML; an empty string sends no node at all.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanService_MakeSession(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, _
                                         ByVal Evrovan_KdNr As Integer, ByVal FirmenNr As Integer, _
                                         ByVal SHKConnect_KdNr As String, _
                                         ByVal SHKConnect_Benutzername As String, ByVal SHKConnect_Passwort As String, _
                                         ByVal Warenkorb As String, _
                                         ByRef SessionID As String, ByRef URL As String, _
                                         ByRef rc As Integer, _
                                         ByRef FehlerTxt As SqlString)
        ' Verbindungsanzahl erhöhen....
        System.Net.ServicePointManager.DefaultConnectionLimit = ConnectionLimit


        Dim FehlerTxt1 As String = ""
        Dim Warenkorb1 As New EvrovanConnectService(Evrovan_ServerNr)

        Dim doc As New XML.XmlDocument
        ' With no resolver, DTDs or external entities named in the basket XML cannot trigger
        ' outbound fetches during LoadXml.
        doc.XmlResolver = Nothing
        Dim warenkorbnode As XmlNode = Nothing
        If Warenkorb <> "" Then
            Try
                doc.LoadXml(Warenkorb)
            Catch ex As XmlException
                ' Malformed basket XML ends with rc 10000 before the service is contacted, so
                ' SessionID and URL stay as the caller passed them.
                rc = 10000
                FehlerTxt = "XML Fehler im Warenkorb: " & ex.Message
                Return
            End Try
            warenkorbnode = doc.DocumentElement()
        End If
        Try
            ' URL and rc are written by the service through ByRef, while its message goes into
            ' FehlerTxt1 so FehlerTxt is set only once the call returns normally.
            SessionID = Warenkorb1.Warenkorb_MakeSession(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, _
                                                     FirmenNr, SHKConnect_KdNr, _
                                                     SHKConnect_Benutzername, SHKConnect_Passwort, _
                                                     warenkorbnode, URL, rc, FehlerTxt1)
        Catch ex As System.Net.WebException
            ' Network failures map to rc 10001 and all other exceptions to 10002; in both cases
            ' SessionID is not assigned.
            rc = 10001
            FehlerTxt = "WebException: " + ex.Message
            Exit Sub
        Catch ex As Exception
            rc = 10002
            FehlerTxt = "Exception: " + ex.Message
            Exit Sub
        End Try

        FehlerTxt = FehlerTxt1
    End Sub


    <SqlProcedure()> _
    Public Shared Sub EvrovanService_WarenKorbWait(ByVal Evrovan_ServerNr As Integer, ByVal SoapTimeout As Integer, ByVal SessionID As String, _
                                                ByRef rc As Integer, _
                                                ByRef FehlerAnzahl As Integer, _
                                                ByRef FehlerMeldung As String, _
                                                ByRef Warenkorb As String)
        Dim Warenkorb1 As New EvrovanConnectService(Evrovan_ServerNr)
        ' SoapTimeout is given in seconds and the proxy expects milliseconds, so 30 becomes 30000.
        Warenkorb1.Timeout = SoapTimeout * 1000
        Dim warenkorbNode As XmlNode = Nothing


        Try
            ' rc, FehlerAnzahl and FehlerMeldung are written by the service; the basket comes back
            ' as an XmlNode in warenkorbNode.
            Warenkorb1.WarenKorb_Wait(EvrovanZertifikat, SessionID, rc, FehlerAnzahl, FehlerMeldung, warenkorbNode)
        Catch ex As System.Net.WebException
            ' A local exception counts as one error, so callers that check FehlerAnzahl alone
            ' still see the failure.
            FehlerAnzahl = 1
            rc = 10001
            FehlerMeldung = "WebException: " + ex.Message
            Exit Sub
        Catch ex As Exception
            FehlerAnzahl = 1
            rc = 10002
            FehlerMeldung = "Exception: " + ex.Message
            Exit Sub
        End Try
        ' The returned node is serialised with OuterXml, and no node becomes an empty string
        ' rather than NULL.
        Dim warenkorb2 As String = ""
        If Not (warenkorbNode Is Nothing) Then
            warenkorb2 = warenkorbNode.OuterXml
        End If
        Warenkorb = warenkorb2
    End Sub

    ''' <summary>
    ''' Streams the companies of one customer as a seven-column result set; rc and FehlerTxt are set
    ''' from the service before any rows are sent.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanService_FirmenListe(ByVal Evrovan_ServerNr As Integer, ByVal Evrovan_KdNr As Integer, _
                                              ByRef rc As Integer, _
                                              ByRef FehlerTxt As SqlString)


        Dim FehlerMeldung As String = ""


        Dim Warenkorb1 As New EvrovanConnectService(Evrovan_ServerNr)

        Dim aa As EvrovanConnect.AllgemeineAuskunftStruct = Warenkorb1.EvrovanService_FirmenListe(EvrovanZertifikat, Evrovan_KdNr, rc, FehlerMeldung)
        FehlerTxt = FehlerMeldung
        Dim col1 As New SqlMetaData("UnternehmensID", Data.SqlDbType.Int)
        Dim col2 As New SqlMetaData("Name", Data.SqlDbType.NVarChar, 256)
        Dim col3 As New SqlMetaData("Strasse", Data.SqlDbType.NVarChar, 256)
        Dim col4 As New SqlMetaData("PLZ", Data.SqlDbType.NVarChar, 15)
        Dim col5 As New SqlMetaData("Ort", Data.SqlDbType.NVarChar, 256)
        Dim col6 As New SqlMetaData("Land", Data.SqlDbType.NVarChar, 256)
        Dim col7 As New SqlMetaData("Warenkorb", Data.SqlDbType.Bit)

        Dim records() As SqlMetaData = {col1, col2, col3, col4, col5, col6, col7}
        ' One SqlDataRecord is reused for every row; SendResultsRow sends its current values, so
        ' each loop pass must set all columns before sending.
        Dim rec As New SqlDataRecord(records)
        SqlContext.Pipe.SendResultsStart(rec)
        ' Column ordinals follow the records array, so index 0 is UnternehmensID and index 6 is
        ' the Warenkorb bit.
        For Each aai As EvrovanConnect.AllgemeineAuskunftItemStruct In aa.Item
            rec.SetSqlInt32(0, aai.UnternehmensID)
            rec.SetSqlString(1, aai.Name)
            rec.SetSqlString(2, aai.Strasse)
            rec.SetSqlString(3, aai.PLZ)
            rec.SetSqlString(4, aai.Ort)
            rec.SetSqlString(5, aai.Land)
            rec.SetBoolean(6, aai.Warenkorb)
            SqlContext.Pipe.SendResultsRow(rec)
        Next

        SqlContext.Pipe.SendResultsEnd()
    End Sub


    ''' <summary>
    ''' Forwards a login test to the service with a fixed client version of 1.001. The service fills
    ''' rc and FehlerTxt, and local exceptions map to 10001 and 10002 as in
    ''' EvrovanService_MakeSession.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanService_PasswordTest(ByVal Evrovan_ServerNr As Integer, ByVal Evrovan_KdNr As Integer, _
                                               ByVal Typ As Integer, _
                                               ByVal FirmenNr As Integer, _
                        ByVal SHKConnect_KdNr As String, _
                        ByVal SHKConnect_Benutzer As String, _
                        ByVal SHKConnect_Passwort As String, _
                        ByRef rc As Integer, _
                       ByRef FehlerTxt As String)
        Dim iEvrovanService As New EvrovanConnectService(Evrovan_ServerNr)
        Try
            iEvrovanService.EvrovanService_PasswordTest(EvrovanZertifikat, 1.001, Evrovan_KdNr, FirmenNr, Typ, SHKConnect_KdNr, SHKConnect_Benutzer, SHKConnect_Passwort, rc, FehlerTxt)
        Catch ex As System.Net.WebException
            rc = 10001
            FehlerTxt = "WebException: " + ex.Message
            Exit Sub
        Catch ex As Exception
            rc = 10002
            FehlerTxt = "Exception: " + ex.Message
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Lists the downloadable files of one type for the given access data as a result set, sending
    ''' a fixed client version of 1.002.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanService_DateiListe(ByVal Evrovan_ServerNr As Integer, ByVal Evrovan_KdNr As Integer, ByVal FirmenNr As Integer, _
                                            ByVal DateiTyp As Integer, ByVal SHKConnect_KdNr As String, ByVal SHKConnect_Benutzername As String, ByVal SHKConnect_Passwort As String, _
                                            ByRef rc As Integer, ByRef FehlerTxt As SqlString)

        Dim FehlerMeldung As String = ""

        Dim iEvrovanService As New EvrovanConnectService(Evrovan_ServerNr)
        Dim aa As EvrovanConnect.IndividuelleAuskunftStruct = iEvrovanService.EvrovanService_DateiListe(EvrovanZertifikat, 1.002, Evrovan_KdNr, FirmenNr, DateiTyp, SHKConnect_KdNr, SHKConnect_Benutzername, SHKConnect_Passwort, rc, FehlerMeldung)
        FehlerTxt = FehlerMeldung
        ' The variable numbers do not give the column order; the position in the records array
        ' does, so Dateiname is ordinal 0 and URL ordinal 4.
        Dim col9 As New SqlMetaData("Dateiname", Data.SqlDbType.NVarChar, 40)
        Dim col7 As New SqlMetaData("Beschreibung", Data.SqlDbType.NVarChar, 80)
        Dim col8 As New SqlMetaData("Datum", Data.SqlDbType.DateTime)
        Dim col4 As New SqlMetaData("Groesse", Data.SqlDbType.BigInt)
        Dim col1 As New SqlMetaData("URL", Data.SqlDbType.NVarChar, 256)

        Dim col5 As New SqlMetaData("Authentifizierung", Data.SqlDbType.Int)
        Dim col2 As New SqlMetaData("Benutzer", Data.SqlDbType.NVarChar, 40)
        Dim col11 As New SqlMetaData("Passwort", Data.SqlDbType.NVarChar, 40)

        Dim col3 As New SqlMetaData("AenderungsInfo", Data.SqlDbType.NVarChar, 1000)
        ' Length -1 declares NVARCHAR(MAX), so cookies of any length fit.
        Dim col6 As New SqlMetaData("Cookie", Data.SqlDbType.NVarChar, -1)
        Dim col12 As New SqlMetaData("Kundennummer", Data.SqlDbType.NVarChar, 10)
        Dim col13 As New SqlMetaData("Lieferantennummer", Data.SqlDbType.NVarChar, 10)


        Dim col19 As New SqlMetaData("Anfrageart", Data.SqlDbType.NVarChar, 62)
        Dim col20 As New SqlMetaData("AnfrageNr", Data.SqlDbType.NVarChar, 15)
        Dim col21 As New SqlMetaData("Kundenauftragstext", Data.SqlDbType.NVarChar, 50)
        Dim col22 As New SqlMetaData("Vorgangsnummer", Data.SqlDbType.NVarChar, 15)
        Dim col23 As New SqlMetaData("Lieferdatum", Data.SqlDbType.NVarChar, 10)
        Dim col24 As New SqlMetaData("Waehrungskennzeichen", Data.SqlDbType.NVarChar, 3)
        Dim col25 As New SqlMetaData("Sachbearbeiter", Data.SqlDbType.NVarChar, 40)
        Dim col26 As New SqlMetaData("Vorgangsdatum", Data.SqlDbType.NVarChar, 10)


        ' SetSqlString calls below are matched to these positions, so reordering this array means
        ' changing every index in the loop as well.
        Dim records() As SqlMetaData = {col9, col7, col8, col4, col1, col5, col2, col11, col3, col6, col12, col13, _
                                        col19, col20, col21, col22, col23, col24, col25, col22}


        Dim rec As New SqlDataRecord(records)
        ' The result set is started before the null check, so the caller always gets a result set
        ' with this column layout, even when it is empty.
        SqlContext.Pipe.SendResultsStart(rec)

        If Not (aa Is Nothing OrElse aa.Item Is Nothing) Then
            For Each aai As EvrovanConnect.IndividuelleAuskunftItemStruct In aa.Item
                ' Items without a file name are skipped and never produce a row.
                If Not (aai.Dateiname Is Nothing) Then

                    rec.SetSqlString(0, aai.Dateiname)
                    rec.SetSqlString(1, aai.Beschreibung)
                    rec.SetSqlDateTime(2, aai.Datum)
                    rec.SetSqlInt64(3, aai.Groesse)
                    rec.SetSqlString(4, aai.URL)
                    rec.SetSqlInt32(5, aai.Authentifizierung)
                    rec.SetSqlString(6, aai.Benutzer)
                    rec.SetSqlString(7, aai.Passwort)
                    rec.SetSqlString(8, aai.AenderungsInfo)
                    rec.SetSqlString(9, aai.Cookie)
                    rec.SetSqlString(10, aai.Kundennummer)
                    rec.SetSqlString(11, aai.Lieferantennummer)
                    rec.SetSqlString(12, aai.Anfrageart)
                    rec.SetSqlString(13, aai.AnfrageNr)
                    rec.SetSqlString(14, aai.Kundenauftragstext)
                    rec.SetSqlString(15, aai.Vorgangsnummer)
                    rec.SetSqlString(16, aai.Lieferdatum)
                    rec.SetSqlString(17, aai.Waehrungskennzeichen)
                    rec.SetSqlString(18, aai.Sachbearbeiter)
                    rec.SetSqlString(19, aai.Vorgangsnummer)

                    SqlContext.Pipe.SendResultsRow(rec)
                End If
            Next

        End If

        ' SendResultsEnd closes the result set on the pipe and is needed even when no row was
        ' sent.
        SqlContext.Pipe.SendResultsEnd()
    End Sub

#End Region
End Class
