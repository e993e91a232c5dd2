' Talks to a remote connected-vehicle REST API through the OAuth 2.0 authorization-code flow and
' maps its JSON replies onto the data-contract classes at the end. Every vehicle request first
' calls CheckAccessToken, which either keeps the token stored via Vorgaben.Vorgabe, refreshes it
' once its stored expiry has passed, or starts an interactive login. In that login, Authorization
' opens the browser and listener threads wait for the redirect. ListenerCallback then trades the
' returned code for a token in the shared AccessToken field, and SetAccessToken waits for that
' field and persists it. The listener, token and expected state are Shared, so every instance uses
' one login.
Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Runtime.Serialization
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

Public Class MercedesLiveDataAPI
    Private Const ClientID = "YOUR_CLIENT_ID"
    Private Const ClientSec = "YOUR_CLIENT_SECRET"
    Private Const Auth = "https://api.secure.mercedes-benz.com/oidc10/auth/oauth/v2/authorize"
    ''' <summary>
    ''' One listener for the whole process, serving the local redirect address; Authorization adds
    ''' the prefix and starts it only the first time.
    ''' </summary>
    Private Shared Listener As HttpListener = New HttpListener()
    ''' <summary>
    ''' Set by GetRefreshToken or by ListenerCallback on a listener thread, and polled by
    ''' SetAccessToken; Nothing means no fresh token has arrived yet.
    ''' </summary>
    Private Shared AccessToken As AccessTokenClass
    Private Shared strRedirectURI As String = $"http://localhost:{Vorgaben.Vorgabe.GetVorgabewert("MFDAPIPort", "7887")}/"
    ''' <summary>
    ''' Random value sent with the authorize request and compared against the redirect's state;
    ''' ListenerCallback clears it after the first match so it works only once.
    ''' </summary>
    Private Shared strAuthState As String

    Public Sub New()
    End Sub

#Region "API-Procedures"

    Private Property MVehicles As List(Of MBVehicle)

    Public Function GetAllVehicles() As List(Of MBVehicle)

        Try
            ' Must run first: it may replace or refresh the stored token that the bearer header
            ' below reads back from the settings.
            CheckAccessToken()

            Dim strToken = Vorgaben.Vorgabe.GetVorgabewert("MFDAPIAccTo")
            Dim strResult As String = ""

            Dim wc As New WebClient
            Dim strAddress As String = "https://api.mercedes-benz.com/experimental/connectedvehicle/v1/vehicles"
            ' The token comes from the persisted setting rather than the AccessToken field, so it
            ' is whatever SetAccessToken last saved.
            Dim vBearer = $"authorization: Bearer {Vorgaben.Vorgabe.GetVorgabewert("MFDAPIAccTo")}"
            With wc
                .Headers.Add(vBearer)
                .Headers.Add("content-type: application/json")
                With .ResponseHeaders()
                    strResult = wc.DownloadString(strAddress)
                End With

            End With

            Return JsonHelper.JsonDeserialize(Of List(Of MBVehicle))(strResult)

        Catch ex As Exception
            ' A WebException message carries the HTTP status in parentheses, e.g. "(429) Too Many
            ' Requests", so rate limiting gets its own message box; every other error shows the
            ' raw message, and both paths return Nothing.
            If ex.Message.Contains("(429)")= true Then
                MsgBox("Zu viele Anfragen an die API. Bitte warten Sie einen Augenblick.")
            Else 
              MsgBox(ex.Message)  
            End If
            
            Return Nothing
        End Try

    End Function


    Public Function GetVehicle(_VIN As String) As MBVehicle
        ' Downloads the full vehicle list on every lookup, so each call costs one API request.
        Dim lstVehicles = GetAllVehicles
        If Not lstVehicles Is Nothing Then
            For Each mfdVehicle In lstVehicles
                ' Returns the first vehicle whose finorvin equals _VIN; a failed list download or
                ' no match both end at Nothing.
                If mfdVehicle.finorvin = _VIN Then
                    Return mfdVehicle
                End If
            Next
        End If
        
        Return Nothing
    End Function

    Public Function GetVehicleDetail(_VehicleID As String) As MBVehicleDetail
        Try
            ' An empty API name leaves the address at the base vehicle resource, which returns the
            ' detail record.
            Dim strAPIResult = GetResultByAPIAndVehicleID("",_VehicleID)
            return JsonHelper.JsonDeserialize(Of MBVehicleDetail)(strAPIResult)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    
    Public Function GetVehicleOdometer(_VehicleID As String) As MBDistanceDrivenAll
        Try
            Dim strAPIResult = GetResultByAPIAndVehicleID("odometer",_VehicleID)
            return JsonHelper.JsonDeserialize(Of MBDistanceDrivenAll)(strAPIResult)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Declared As Object, but the value is an MBTires or Nothing, so callers must cast.
    ''' </summary>
    Public Function GetVehicleTires(_VehicleID As String) As Object
        Try
            Dim strAPIResult = GetResultByAPIAndVehicleID("tires",_VehicleID)
            return JsonHelper.JsonDeserialize(Of MBTires)(strAPIResult)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Declared As Object, but the value is an MBLocation or Nothing.
    ''' </summary>
    Public Function GetVehicleLocation(_VehicleID As String) As Object
        Try
            Dim strAPIResult = GetResultByAPIAndVehicleID("location",_VehicleID)
            return JsonHelper.JsonDeserialize(Of MBLocation)(strAPIResult)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetVehicleFuel(_VehicleID As String) As MBFuel
        Try
            Dim strAPIResult = GetResultByAPIAndVehicleID("fuel",_VehicleID)
            return JsonHelper.JsonDeserialize(Of MBFuel)(strAPIResult)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the address from the vehicle id and an optional sub-resource, e.g. id "abc" and _API
    ''' "fuel" give ".../vehicles/abc/fuel".
    ''' </summary>
    Private Function GetResultByAPIAndVehicleID(_API As String,_VehicleID As String) As String
        Try
            CheckAccessToken()

            Dim strToken = Vorgaben.Vorgabe.GetVorgabewert("MFDAPIAccTo")
            
            Dim wc As New WebClient
            Dim strAddress As String = $"https://api.mercedes-benz.com/experimental/connectedvehicle/v1/vehicles/{_VehicleID}"
            If Not String.IsNullOrEmpty(_API) Then
                strAddress = $"{strAddress}/{_API}"
            End If
            Dim vBearer = $"authorization: Bearer {Vorgaben.Vorgabe.GetVorgabewert("MFDAPIAccTo")}"
            Dim strResult As String = ""
            With wc
                .Headers.Add(vBearer)
                .Headers.Add("content-type: application/json")

                With .ResponseHeaders()
                    strResult = wc.DownloadString(strAddress)
                End With

            End With

            Return strResult

        Catch ex As Exception
            ' Any failure, including one inside CheckAccessToken, gives an empty string instead of
            ' an exception.
            Return ""
        End Try

    End Function

#End Region

#Region "Access-Token und Refresh Token"

    ''' <summary>
    ''' Three cases: a missing access or refresh token leads straight to SetAccessToken; an expired
    ''' token is cleared, refreshed and re-saved; otherwise nothing happens.
    ''' </summary>
    Public Sub CheckAccessToken()

        Dim strAccToken = Vorgaben.Vorgabe.GetVorgabewert("MFDAPIAccTo")
        Dim strRefToken = Vorgaben.Vorgabe.GetVorgabewert("MFDAPIRefTo")
        ' The expiry is stored as a string; Nothing is passed as the conversion's fallback value.
        Dim datExpiresIn = UtilDate.Convert(Vorgaben.Vorgabe.GetVorgabewert("MFDAPIExpIn"), Nothing)
        If String.IsNullOrEmpty(strAccToken) OrElse String.IsNullOrEmpty(strRefToken) Then
            SetAccessToken()
        Else
            ' The saved expiry is already five minutes early, so this triggers a refresh before
            ' the server rejects the token.
            If datExpiresIn < DateTime.Now Then
                ' Clearing the field matters: it lets SetAccessToken tell whether the refresh
                ' below produced a token, or whether it must fall back to a browser login.
                AccessToken = Nothing
                Vorgaben.Vorgabe.SaveVorgabewert("MFDAPIAccTo", "")
                Vorgaben.Vorgabe.SaveVorgabewert("MFDAPIExpIn", "")
                Vorgaben.Vorgabe.SaveVorgabewert("MFDAPIRefTo", DateTime.MinValue)
                Vorgaben.Vorgabe.SaveVorgabewert("MFDAPIToTyp", "")

                ' The Boolean result is not checked; success shows only as a non-Nothing
                ' AccessToken.
                GetRefreshToken(strRefToken)

                ' After a successful refresh this only persists the new token; after a failed one
                ' it starts the interactive login.
                SetAccessToken()
            End If

        End If
    End Sub

    Private Function GetRefreshToken(_strRefTok As String) As Boolean

        Try
            Dim strResult As String = ""
            Dim wc As New WebClient
            Dim strAddress As String = "https://api.secure.mercedes-benz.com/oidc10/auth/oauth/v2/token"
            Dim vBody As String = $"grant_type=refresh_token&refresh_token={_strRefTok}"
            ' HTTP Basic credentials are the Base64 of "client id:client secret" in UTF-8.
            Dim authorizationEncoded64 As String = System.Convert.ToBase64String(Encoding.UTF8.GetBytes($"{ClientID}:{ClientSec}"))
            Dim vAuthorization = $"Authorization: Basic {authorizationEncoded64}"
            With wc
                .Headers.Add(vAuthorization)
                .Headers.Add("content-type: application/x-www-form-urlencoded")

                strResult = .UploadString(strAddress, vBody)

            End With

            AccessToken = JsonHelper.JsonDeserialize(Of AccessTokenClass)(strResult)
            
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Blocks the caller until a token exists, then writes it to the settings that the request
    ''' methods read.
    ''' </summary>
    Public Shared Sub SetAccessToken()

        If AccessToken Is Nothing Then
            Authorization()
            ' Application.DoEvents keeps the caller's message loop running while listener threads
            ' handle the redirect; the loop ends only when ListenerCallback assigns AccessToken.
            While AccessToken Is Nothing
                Application.DoEvents()
            End While
        End If

        If Not AccessToken Is Nothing Then


            Vorgaben.Vorgabe.SaveVorgabewert("MFDAPIAccTo", AccessToken.access_token)
            ' Stores an absolute expiry five minutes short of the server's lifetime, e.g.
            ' expires_in 3600 saves now plus 55 minutes.
            Vorgaben.Vorgabe.SaveVorgabewert("MFDAPIExpIn", DateTime.Now.AddSeconds(AccessToken.expires_in).AddMinutes(-5))
            Vorgaben.Vorgabe.SaveVorgabewert("MFDAPIRefTo", AccessToken.refresh_token)
            Vorgaben.Vorgabe.SaveVorgabewert("MFDAPIToTyp", AccessToken.token_type)
        End If
    End Sub

    Private Shared Sub Authorization()
        Dim strBrowser As String
        ' A new state per login, so a redirect from an earlier attempt cannot match.
        strAuthState = CreateAuthState()
        ' Asks for an authorization code for the two vehicle scopes, sending the local redirect
        ' address and the escaped state.
        strBrowser =
            $"https://api.secure.mercedes-benz.com/oidc10/auth/oauth/v2/authorize?response_type=code&client_id={ClientID}&redirect_uri={Uri.EscapeUriString(strRedirectURI)}&scope=mb:vehicle:status:general mb:user:pool:reader&state={Uri.EscapeDataString(strAuthState)}"

        ServicePointManager.DefaultConnectionLimit = 500 'Sollte wenn doch nur eine nuancierte Verbindung gleichzeitig nötig ist entfernt oder verringert werden.
        ServicePointManager.Expect100Continue = False
        ServicePointManager.MaxServicePoints = 500 'Siehe oben

        If Not Listener.Prefixes.Contains(strRedirectURI) = True Then
            Listener.Prefixes.Add(strRedirectURI)
            Listener.Start()
        End If


        ' Each thread keeps a pending BeginGetContext, so with 4 logical processors 8 requests can
        ' be accepted at once. The threads run forever but are background threads, so they do not
        ' keep the process alive. Each call starts a further set.
        Dim intNeededThreads As Integer = Environment.ProcessorCount * 2 'Prozessorthreads werden schon von Windows weitergegeben. Daher diese doppelt so vielen als wenn alles nur mit einem Thread laufen würde.
        For i As Integer = 1 To intNeededThreads
            Dim WorkerThread As New Threading.Thread(AddressOf ListenderTread)
            WorkerThread.Priority = Threading.ThreadPriority.Normal
            WorkerThread.IsBackground = True

            WorkerThread.Start()
        Next

        Console.WriteLine("Listening ...")

        Dim psiBrowser = New ProcessStartInfo() With {
            .FileName = strBrowser,
            .CreateNoWindow = True
        }
        ' A URL as FileName is handed to the shell, which opens it in the default browser.
        Process.Start(psiBrowser)

    End Sub

    Private Shared Sub ListenderTread()
        While True
            ' WaitOne returns once a request has been accepted, and the loop then queues the next
            ' accept; ListenerCallback handles the request itself.
            Dim IARes As IAsyncResult = Listener.BeginGetContext(AddressOf ListenerCallback, Listener)
            IARes.AsyncWaitHandle.WaitOne()
        End While
    End Sub

    Private Shared Sub ListenerCallback(StateObject As IAsyncResult)
        Try
            Dim Listener As HttpListener = DirectCast(StateObject.AsyncState, HttpListener)
            Dim Context As HttpListenerContext = Listener.EndGetContext(StateObject)
            Dim Request As HttpListenerRequest = Context.Request
            Dim Response As HttpListenerResponse = Context.Response

            ' The browser gets "OK" before the query is checked, whether or not the redirect is
            ' valid.
            Dim ResponseString As String = "OK"
            Dim ResponseByte() As Byte = Encoding.UTF8.GetBytes(ResponseString) 'Mit GetBytes gibt es keine Temporären Dateien im System.

            Response.ContentLength64 = ResponseByte.Length
            Dim outputStream As Stream = Response.OutputStream
            outputStream.Write(ResponseByte, 0, ResponseByte.Length)

            outputStream.Close() 'Verbindung kann geschlossen werden.
            outputStream.Dispose() 'Die Verbindung wird gekappt und StateObject kann geschlossen werden.

            Dim strCode As String = UtilString.Convert(Context.Request.QueryString.Get("code"))
            Dim strReturnedState As String = UtilString.Convert(Context.Request.QueryString.Get("state"))
            Dim strExpectedState As String = strAuthState

            ' A code is exchanged only when one is present, a login is outstanding, and the
            ' returned state matches exactly (ordinal); anything else, such as a stray favicon
            ' request, is ignored.
            If Not String.IsNullOrEmpty(strCode) AndAlso Not String.IsNullOrEmpty(strExpectedState) AndAlso
               String.Equals(strReturnedState, strExpectedState, StringComparison.Ordinal) Then
                ' Cleared before the exchange, so a second redirect with the same state fails the
                ' check above.
                strAuthState = Nothing
                Dim wc As New WebClient
                Dim strAddress As String = "https://api.secure.mercedes-benz.com/oidc10/auth/oauth/v2/token"
                Dim strBody As String =
                        $"grant_type=authorization_code&code={strCode}&redirect_uri={Uri.UnescapeDataString(strRedirectURI)}"
                Dim authorizationEncoded64 As String = System.Convert.ToBase64String(Encoding.UTF8.GetBytes($"{ClientID}:{ClientSec}"))
                Dim vAuthorization = $"Authorization: Basic {authorizationEncoded64}"

                Dim strResult As String = ""
                With wc
                    .Headers.Add(vAuthorization)
                    .Headers.Add("content-type: application/x-www-form-urlencoded")

                    strResult = .UploadString(strAddress, strBody)

                End With

                ' Assigning the field ends SetAccessToken's wait loop on the other thread.
                AccessToken = JsonHelper.JsonDeserialize(Of AccessTokenClass)(strResult)
            End If
            
        Catch ex As Exception
            ' Errors on a listener thread are only shown, so AccessToken stays Nothing and
            ' SetAccessToken keeps waiting.
            MsgBox(ex.Message)
        End Try
        
    End Sub

    Private Shared Function CreateAuthState() As String
        ' Array bound 31 means 32 bytes.
        Dim bytState(31) As Byte
        Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
            rng.GetBytes(bytState)
        End Using
        ' BitConverter writes bytes as dash-separated hex pairs; removing the dashes leaves 64 hex
        ' characters for 32 bytes.
        Return BitConverter.ToString(bytState).Replace("-", "")
    End Function

    Private Shared Function GetFreeTcpPort() As Integer
        Dim tcpListener As New System.Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        tcpListener.Start()
        Dim port As Integer = CType(tcpListener.LocalEndpoint, Net.IPEndPoint).Port
        tcpListener.[Stop]()
        Return port
    End Function

#End Region

#Region "DataContracts"

    ''' <summary>
    ''' The token endpoint's reply; its fields are copied into the settings by SetAccessToken.
    ''' </summary>
    <DataContract>
    Private class AccessTokenClass
    
        ''' <summary>
        ''' DataMember without a Name keeps the property name as the JSON key, so these lower-case
        ''' names must match the API's keys exactly.
        ''' </summary>
        <DataMember>
        Public property access_token As string
        <DataMember>
        Public property token_type As string
        ''' <summary>
        ''' Lifetime in seconds, turned into an absolute expiry in SetAccessToken.
        ''' </summary>
        <DataMember>
        Public property expires_in As integer
        <DataMember>
        Public property refresh_token As String
        <DataMember>
        Public property scope As String
        
    End Class

    <DataContract>
    Public class MBVehicle
    
        <DataMember>
        Public property id As string
        <DataMember>
        Public property licenseplate As string
        <DataMember>
        Public property finorvin As String
        
    End Class

    <DataContract>
    Public class MBVehicleDetail
    
        <DataMember>
        Public property id As string
        <DataMember>
        Public property licenseplate As string
        <DataMember>
        Public property salesdesignation As string
        <DataMember>
        Public property finorvin As String
        <DataMember>
        Public property modelyear As String
        <DataMember>
        Public property colorname As String
        <DataMember>
        Public property fueltype As String
        <DataMember>
        Public property powerhp As String
        <DataMember>
        Public property powerkw As String
        <DataMember>
        Public property numberofdoors As String
        <DataMember>
        Public property numberofseats As String
        
    End Class

    ''' <summary>
    ''' Three distance readings, each with its own unit, retrieval status and timestamp.
    ''' </summary>
    <DataContract>
    Public class MBDistanceDrivenAll
    
        <DataMember>
        Public property odometer As MBDistanceDriven
        <DataMember>
        Public property distancesincereset As MBDistanceDriven
        <DataMember>
        Public property distancesincestart As MBDistanceDriven
        
    End Class

    <DataContract>
    Public class MBDistanceDriven
    
        <DataMember>
        Public property unit As string
        <DataMember>
        Public property value As integer
        <DataMember>
        Public property retrievalstatus As string
        ''' <summary>
        ''' Timestamp is a Long because the API sends a numeric epoch value that may exceed Integer
        ''' range.
        ''' </summary>
        <DataMember>
        Public property timestamp As long
        
    End Class

    ''' <summary>
    ''' Wraps the single fuel-level reading in the same value, unit, status and timestamp shape.
    ''' </summary>
    <DataContract>
    Public class MBFuel
    
        <DataMember>
        Public property fuellevelpercent As MBFuelData
        
    End Class

    <DataContract>
    Public Class MBFuelData

        <DataMember>
        Public Property unit As String
        <DataMember>
        Public Property value As Integer
        <DataMember>
        Public Property retrievalstatus As String
        <DataMember>
        Public Property timestamp As long

    End Class

    <DataContract>
    Public Class MBTirePressureStatus

        <DataMember>
        Public Property unit As String
        <DataMember>
        Public Property value As Integer
        <DataMember>
        Public Property retrievalstatus As String
        <DataMember>
        Public Property timestamp As Long

    End Class

    ''' <summary>
    ''' One pressure reading per wheel position, each of type MBTirePressureStatus.
    ''' </summary>
    <DataContract>
    Public Class MBTires

        <DataMember>
        Public Property tirepressurefrontleft As MBTirePressureStatus
        <DataMember>
        Public Property tirepressurefrontright As MBTirePressureStatus
        <DataMember>
        Public Property tirepressurerearleft As MBTirePressureStatus
        <DataMember>
        Public Property tirepressurerearright As MBTirePressureStatus

    End Class

    ''' <summary>
    ''' Value is a Double so it can hold fractional coordinates and heading; it has no unit field,
    ''' unlike the other readings.
    ''' </summary>
    <DataContract>
    Public class MBLocationCoordinate
    
        <DataMember>
        Public property value As double
        <DataMember>
        Public property retrievalstatus As string
        <DataMember>
        Public property timestamp As long
        
    End Class

    <DataContract>
    Public class MBLocation
    
        <DataMember>
        Public property latitude As MBLocationCoordinate
        <DataMember>
        Public property longitude As MBLocationCoordinate
        <DataMember>
        Public property heading As MBLocationCoordinate
        
    End Class

#End Region

End Class
