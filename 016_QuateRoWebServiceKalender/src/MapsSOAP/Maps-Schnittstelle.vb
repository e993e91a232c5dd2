' Client proxy for a SOAP map service built on SoapHttpClientProtocol, covering three operations:
' creating a customer, updating a customer and checking a registration. Each operation has a
' blocking method, which calls Invoke and casts the first result to its reply class. It also has
' two Async overloads, which call InvokeAsync with a callback created on first use. That callback
' wraps the framework's InvokeCompletedEventArgs in a typed event-args class and raises the
' matching Completed event, whose Result property rethrows any error or cancellation before
' casting. The reply classes are plain holders that XmlSerializer fills from the response body.
' Url and UseDefaultCredentials are shadowed to track whether credentials were chosen explicitly.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MapsSOAP
    ''' <summary>
    ''' The binding name and XML namespace here, and the SOAP action and namespaces on each method,
    ''' must match the service's contract exactly, or requests are rejected or replies fail to
    ''' deserialize.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Maps-SchnittstelleSoap", [Namespace]:="http://www.quatero.example/Maps/")>  _
    Public Class MapsSchnittstelle
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callback for the asynchronous create call; it is created on the first Async
        ''' call and reused afterwards.
        ''' </summary>
        Private AnlegenMapsKundeOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateMapsKundeOperationCompleted As System.Threading.SendOrPostCallback

        Private CheckMapsRegistrierungOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only when the constructor itself turned default credentials on for a localhost
        ''' URL; any assignment through the UseDefaultCredentials property sets it to true.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' The endpoint comes from the application settings, and assigning it through Me.Url runs
        ''' the shadowed setter below.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.Url = My.MySettings.Default.QuateRo_WebService_Kalender_MapsSOAP_Maps_Schnittstelle
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Marking the choice as explicit means later Url changes never alter the
                ' credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are reset only when the old URL was local, the credentials were set
                ' by the constructor and not by a caller, and the new URL is not local. Example:
                ' after construction with localhost:8080, setting a remote host turns default
                ' credentials off.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writing MyBase directly bypasses the shadowed setter, so the flag stays
                    ' false.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is stored only after the check, because the check has to read the
                ' old value.
                MyBase.Url = value
            End Set
        End Property

        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on, Url changes leave the credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' The Completed events are raised only when a handler is attached; results of calls nobody
        ''' listens to are dropped.
        ''' </summary>
        Public Event AnlegenMapsKundeCompleted As AnlegenMapsKundeCompletedEventHandler

        Public Event UpdateMapsKundeCompleted As UpdateMapsKundeCompletedEventHandler

        Public Event CheckMapsRegistrierungCompleted As CheckMapsRegistrierungCompletedEventHandler

        ''' <summary>
        ''' With Literal use and Wrapped style, the five parameters are sent as child elements of
        ''' one element named after the operation, in the order of the signature.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://www.quatero.example/Maps/AnlegenMapsKunde", RequestNamespace:="http://www.quatero.example/Maps/", ResponseNamespace:="http://www.quatero.example/Maps/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function AnlegenMapsKunde(ByVal Benutzer As String, ByVal Passwort As String, ByVal evrovan_KdNr As Integer, ByVal AblaufDatum As String, ByVal Kommentar As String) As MapsUserAnlegenResponseStruct
            ' Invoke looks up this method by the name passed, so that string must equal the method
            ' name. The array order must match the parameters. The call blocks until the reply
            ' arrives, and results(0) holds the return value.
            Dim results() As Object = Me.Invoke("AnlegenMapsKunde", New Object() {Benutzer, Passwort, evrovan_KdNr, AblaufDatum, Kommentar})
            Return CType(results(0), MapsUserAnlegenResponseStruct)
        End Function

        ''' <summary>
        ''' Starts the call without a user state, so this call cannot be told apart from others or
        ''' cancelled individually.
        ''' </summary>
        Public Overloads Sub AnlegenMapsKundeAsync(ByVal Benutzer As String, ByVal Passwort As String, ByVal evrovan_KdNr As Integer, ByVal AblaufDatum As String, ByVal Kommentar As String)
            Me.AnlegenMapsKundeAsync(Benutzer, Passwort, evrovan_KdNr, AblaufDatum, Kommentar, Nothing)
        End Sub

        ''' <summary>
        ''' userState is handed back in the event args and is the key CancelAsync uses to cancel
        ''' this call.
        ''' </summary>
        Public Overloads Sub AnlegenMapsKundeAsync(ByVal Benutzer As String, ByVal Passwort As String, ByVal evrovan_KdNr As Integer, ByVal AblaufDatum As String, ByVal Kommentar As String, ByVal userState As Object)
            If (Me.AnlegenMapsKundeOperationCompleted Is Nothing) Then
                Me.AnlegenMapsKundeOperationCompleted = AddressOf Me.OnAnlegenMapsKundeOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, the callback receives the outcome
            ' through the framework's async-operation mechanism, in the caller's synchronization
            ' context.
            Me.InvokeAsync("AnlegenMapsKunde", New Object() {Benutzer, Passwort, evrovan_KdNr, AblaufDatum, Kommentar}, Me.AnlegenMapsKundeOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' AnlegenMapsKundeCompletedEvent is the event's implicit backing field, so Nothing means
        ''' no subscribers.
        ''' </summary>
        Private Sub OnAnlegenMapsKundeOperationCompleted(ByVal arg As Object)
            If (Not (Me.AnlegenMapsKundeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On error or cancellation Results may be unusable; the event args' Result
                ' property throws before reading it.
                RaiseEvent AnlegenMapsKundeCompleted(Me, New AnlegenMapsKundeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same wrapped literal binding as the create call, with its own SOAP action.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://www.quatero.example/Maps/UpdateMapsKunde", RequestNamespace:="http://www.quatero.example/Maps/", ResponseNamespace:="http://www.quatero.example/Maps/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function UpdateMapsKunde(ByVal Benutzer As String, ByVal Passwort As String, ByVal evrovan_KdNr As Integer, ByVal AblaufDatum As String, ByVal Kommentar As String) As MapsUserUpdateResponseStruct
            ' Parameter order must follow the update signature; results(0) is the update reply.
            Dim results() As Object = Me.Invoke("UpdateMapsKunde", New Object() {Benutzer, Passwort, evrovan_KdNr, AblaufDatum, Kommentar})
            Return CType(results(0), MapsUserUpdateResponseStruct)
        End Function

        Public Overloads Sub UpdateMapsKundeAsync(ByVal Benutzer As String, ByVal Passwort As String, ByVal evrovan_KdNr As Integer, ByVal AblaufDatum As String, ByVal Kommentar As String)
            Me.UpdateMapsKundeAsync(Benutzer, Passwort, evrovan_KdNr, AblaufDatum, Kommentar, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy callback creation and userState handling as the create call.
        ''' </summary>
        Public Overloads Sub UpdateMapsKundeAsync(ByVal Benutzer As String, ByVal Passwort As String, ByVal evrovan_KdNr As Integer, ByVal AblaufDatum As String, ByVal Kommentar As String, ByVal userState As Object)
            If (Me.UpdateMapsKundeOperationCompleted Is Nothing) Then
                Me.UpdateMapsKundeOperationCompleted = AddressOf Me.OnUpdateMapsKundeOperationCompleted
            End If
            Me.InvokeAsync("UpdateMapsKunde", New Object() {Benutzer, Passwort, evrovan_KdNr, AblaufDatum, Kommentar}, Me.UpdateMapsKundeOperationCompleted, userState)
        End Sub

        Private Sub OnUpdateMapsKundeOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nobody subscribed to UpdateMapsKundeCompleted.
            If (Not (Me.UpdateMapsKundeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateMapsKundeCompleted(Me, New UpdateMapsKundeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The LoginStruct is serialized as a nested element and the integer as a sibling element.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://www.quatero.example/Maps/CheckMapsRegistrierung", RequestNamespace:="http://www.quatero.example/Maps/", ResponseNamespace:="http://www.quatero.example/Maps/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function CheckMapsRegistrierung(ByVal Login As LoginStruct, ByVal GeocodingApiAufrufe As Integer) As MapsCheckResponseStruct
            ' Blocks until the check reply arrives; results(0) is that reply.
            Dim results() As Object = Me.Invoke("CheckMapsRegistrierung", New Object() {Login, GeocodingApiAufrufe})
            Return CType(results(0), MapsCheckResponseStruct)
        End Function

        Public Overloads Sub CheckMapsRegistrierungAsync(ByVal Login As LoginStruct, ByVal GeocodingApiAufrufe As Integer)
            Me.CheckMapsRegistrierungAsync(Login, GeocodingApiAufrufe, Nothing)
        End Sub

        ''' <summary>
        ''' The callback is created once, on the first asynchronous check.
        ''' </summary>
        Public Overloads Sub CheckMapsRegistrierungAsync(ByVal Login As LoginStruct, ByVal GeocodingApiAufrufe As Integer, ByVal userState As Object)
            If (Me.CheckMapsRegistrierungOperationCompleted Is Nothing) Then
                Me.CheckMapsRegistrierungOperationCompleted = AddressOf Me.OnCheckMapsRegistrierungOperationCompleted
            End If
            Me.InvokeAsync("CheckMapsRegistrierung", New Object() {Login, GeocodingApiAufrufe}, Me.CheckMapsRegistrierungOperationCompleted, userState)
        End Sub

        Private Sub OnCheckMapsRegistrierungOperationCompleted(ByVal arg As Object)
            ' Raises CheckMapsRegistrierungCompleted only if it has subscribers.
            If (Not (Me.CheckMapsRegistrierungCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckMapsRegistrierungCompleted(Me, New CheckMapsRegistrierungCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Cancels the pending call started with this userState; its Completed event then reports
        ''' Cancelled as true, and reading Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException for a relative or malformed string.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Reply to the create call: a status block, the customer number and whether the customer
    ''' already existed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.example/Maps/")>  _
    Public Class MapsUserAnlegenResponseStruct

        Private responseField As ResponseStruct

        Private evrovanKdNrField As Integer

        Private customerAlreadyExistsField As Boolean

        ''' <summary>
        ''' Without an XmlElement attribute XmlSerializer uses the property name, so this reads a
        ''' lowercase "response" element. MapsCheckResponseStruct reads "Response"; because XML
        ''' names are case-sensitive, each must match its own reply.
        ''' </summary>
        Public Property response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property

        ''' <summary>
        ''' The spelling without an underscore must match the reply element. LoginStruct uses
        ''' Evrovan_KdNr for its own element.
        ''' </summary>
        Public Property EvrovanKdNr() As Integer
            Get
                Return Me.evrovanKdNrField
            End Get
            Set
                Me.evrovanKdNrField = value
            End Set
        End Property

        ''' <summary>
        ''' Left false when the reply omits the element.
        ''' </summary>
        Public Property CustomerAlreadyExists() As Boolean
            Get
                Return Me.customerAlreadyExistsField
            End Get
            Set
                Me.customerAlreadyExistsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Status block shared by all three replies: a numeric code and a message text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.example/Maps/")>  _
    Public Class ResponseStruct

        Private codeField As Integer

        Private meldungField As String

        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property

        Public Property Meldung() As String
            Get
                Return Me.meldungField
            End Get
            Set
                Me.meldungField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply to the registration check: the status block and whether the registration exists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.example/Maps/")>  _
    Public Class MapsCheckResponseStruct

        Private responseField As ResponseStruct

        Private registriertField As Boolean

        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property

        Public Property Registriert() As Boolean
            Get
                Return Me.registriertField
            End Get
            Set
                Me.registriertField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Login data sent as the first parameter of CheckMapsRegistrierung. String properties left as
    ''' Nothing are omitted from the request rather than sent empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.example/Maps/")>  _
    Public Class LoginStruct

        ''' <summary>
        ''' Declared Double, so it is written as an xs:double value.
        ''' </summary>
        Private versionField As Double

        Private zertifikatField As String

        Private evrovan_KdNrField As Integer

        Private refreshTokenField As String

        Private sessionIDField As String

        Public Property Version() As Double
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property

        Public Property Zertifikat() As String
            Get
                Return Me.zertifikatField
            End Get
            Set
                Me.zertifikatField = value
            End Set
        End Property

        ''' <summary>
        ''' The underscore is part of the element name sent to the service.
        ''' </summary>
        Public Property Evrovan_KdNr() As Integer
            Get
                Return Me.evrovan_KdNrField
            End Get
            Set
                Me.evrovan_KdNrField = value
            End Set
        End Property

        Public Property RefreshToken() As String
            Get
                Return Me.refreshTokenField
            End Get
            Set
                Me.refreshTokenField = value
            End Set
        End Property

        Public Property SessionID() As String
            Get
                Return Me.sessionIDField
            End Get
            Set
                Me.sessionIDField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply to the update call: the status block, the customer number and whether the customer was
    ''' missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.example/Maps/")>  _
    Public Class MapsUserUpdateResponseStruct

        Private responseField As ResponseStruct

        Private evrovanKdNrField As Integer

        Private customerDoesNotExistField As Boolean

        ''' <summary>
        ''' Lowercase name, matching the "response" element of the update reply.
        ''' </summary>
        Public Property response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property

        Public Property EvrovanKdNr() As Integer
            Get
                Return Me.evrovanKdNrField
            End Get
            Set
                Me.evrovanKdNrField = value
            End Set
        End Property

        Public Property CustomerDoesNotExist() As Boolean
            Get
                Return Me.customerDoesNotExistField
            End Get
            Set
                Me.customerDoesNotExistField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the outcome of an asynchronous create call. Only code in this assembly can construct
    ''' it, through the Friend constructor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AnlegenMapsKundeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The raw result array from InvokeAsync; element 0 is the reply.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MapsUserAnlegenResponseStruct
            Get
                ' Throws a TargetInvocationException wrapping Error if the call failed, or an
                ' InvalidOperationException if it was cancelled, so the cast below only runs on
                ' success.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),MapsUserAnlegenResponseStruct)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of an asynchronous update call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateMapsKundeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MapsUserUpdateResponseStruct
            Get
                ' Same error and cancellation check as in the create event args, before reading
                ' results(0).
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),MapsUserUpdateResponseStruct)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of an asynchronous registration check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckMapsRegistrierungCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MapsCheckResponseStruct
            Get
                ' Rethrows an error or cancellation before returning the check reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),MapsCheckResponseStruct)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signatures for the three Completed events of MapsSchnittstelle.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub AnlegenMapsKundeCompletedEventHandler(ByVal sender As Object, ByVal e As AnlegenMapsKundeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub CheckMapsRegistrierungCompletedEventHandler(ByVal sender As Object, ByVal e As CheckMapsRegistrierungCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub UpdateMapsKundeCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateMapsKundeCompletedEventArgs)
End Namespace
