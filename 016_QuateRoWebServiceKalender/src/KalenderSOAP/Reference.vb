' Client proxy for a SOAP calendar service, built on SoapHttpClientProtocol, which handles XML
' serialization and the HTTP exchange. Each service operation comes in two forms. The blocking
' function passes the operation name and an argument array to Invoke and casts the first result.
' The Async overloads start the same call through InvokeAsync and report back through a matching
' Completed event. The operations share one lazily created SendOrPostCallback each, plus a flag
' saying whether UseDefaultCredentials was set explicitly; the constructor and the Url setter read
' that flag so that credentials switched on automatically for a localhost endpoint are dropped
' again when the proxy is pointed elsewhere.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace KalenderSOAP
    
    ''' <summary>
    ''' The binding attribute fixes the binding name and XML namespace that every operation below is
    ''' serialized under, and DebuggerStepThrough makes the debugger step over these members instead
    ''' of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="KalenderschnittstelleSoap", [Namespace]:="http://www.quatero.de/KalenderAPI/")>  _
    Public Class Kalenderschnittstelle
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks, one per operation, each Nothing until the first Async call of that
        ''' operation creates it and reused after that, so repeated calls do not allocate a new
        ''' delegate each time.
        ''' </summary>
        Private GetAuthUrlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetServerDateTimeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KalenderListeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StapelEintragenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TermineLesenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StapelLoeschenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAnzahlKalenderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AnlegenKalenderKundeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateKalenderKundeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself turned on default credentials for a local
        ''' endpoint; it becomes True once the caller sets UseDefaultCredentials through this class,
        ''' or when the constructor saw a non-local URL.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings, so the proxy is usable without any further
        ''' setup as long as that setting holds an absolute URL.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowing setter below; because the flag is still
            ' False and the old base URL is empty at this point, that setter leaves the
            ' credentials untouched.
            Me.Url = My.MySettings.Default.QuateRo_WebService_Kalender_KalenderSOAP_Kalenderschnittstelle
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides, so the credential logic only runs when the URL is set
        ''' through a reference typed as this class; setting it through a SoapHttpClientProtocol or
        ''' WebClientProtocol reference bypasses it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' The base property is written directly so the explicit-flag stays False;
                    ' going through Me.UseDefaultCredentials would mark the automatic reset as a
                    ' caller decision.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also shadowed, so only assignments through this class record that the caller chose the
        ''' value.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once True, later Url changes never reset the credentials, even when the proxy
                ' moves from a local to a remote endpoint.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised only from its matching On...OperationCompleted method,
        ''' after the Async call finishes, fails or is cancelled; handlers must check Error and
        ''' Cancelled before reading the result.
        ''' </summary>
        Public Event GetAuthUrlCompleted As GetAuthUrlCompletedEventHandler
        
        Public Event GetServerDateTimeCompleted As GetServerDateTimeCompletedEventHandler
        
        Public Event KalenderListeCompleted As KalenderListeCompletedEventHandler
        
        Public Event StapelEintragenCompleted As StapelEintragenCompletedEventHandler
        
        Public Event TermineLesenCompleted As TermineLesenCompletedEventHandler
        
        Public Event StapelLoeschenCompleted As StapelLoeschenCompletedEventHandler
        
        Public Event GetAnzahlKalenderCompleted As GetAnzahlKalenderCompletedEventHandler
        
        Public Event AnlegenKalenderKundeCompleted As AnlegenKalenderKundeCompletedEventHandler
        
        Public Event UpdateKalenderKundeCompleted As UpdateKalenderKundeCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with wrapped parameters: the request body is one element named after
        ''' the operation containing each argument as a child element, and the SOAPAction header
        ''' carries the first string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.quatero.de/KalenderAPI/GetAuthUrl", RequestNamespace:="http://www.quatero.de/KalenderAPI/", ResponseNamespace:="http://www.quatero.de/KalenderAPI/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuthUrl(ByVal Login As LoginStruct) As GetAuthUrlResponseStruct
            ' Invoke serializes the argument array in the declared parameter order, sends the
            ' request and blocks until the reply arrives; a SOAP fault surfaces as an exception
            ' here rather than as a return value.
            Dim results() As Object = Me.Invoke("GetAuthUrl", New Object() {Login})
            ' Element 0 of the results holds the deserialized return value; there are no out
            ' parameters, so it is the only element used.
            Return CType(results(0),GetAuthUrlResponseStruct)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes no user state, so the completion event arguments carry
        ''' Nothing in UserState and several such calls cannot be told apart or cancelled
        ''' individually.
        ''' </summary>
        Public Overloads Sub GetAuthUrlAsync(ByVal Login As LoginStruct)
            Me.GetAuthUrlAsync(Login, Nothing)
        End Sub
        
        Public Overloads Sub GetAuthUrlAsync(ByVal Login As LoginStruct, ByVal userState As Object)
            ' The callback is created on the first asynchronous call and kept in the field for
            ' later ones.
            If (Me.GetAuthUrlOperationCompleted Is Nothing) Then
                Me.GetAuthUrlOperationCompleted = AddressOf Me.OnGetAuthUrlOperationCompleted
            End If
            ' Returns immediately; when the reply arrives, the base class posts the
            ' InvokeCompletedEventArgs to this callback through the SendOrPostCallback, normally
            ' on the synchronization context that was current when the call started.
            Me.InvokeAsync("GetAuthUrl", New Object() {Login}, Me.GetAuthUrlOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The argument is always the InvokeCompletedEventArgs produced by InvokeAsync, which makes
        ''' the cast below safe in practice.
        ''' </summary>
        Private Sub OnGetAuthUrlOperationCompleted(ByVal arg As Object)
            ' GetAuthUrlCompletedEvent is the hidden delegate field VB creates for the event; if
            ' nobody has subscribed, the result and any error of the call are silently discarded.
            If (Not (Me.GetAuthUrlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments wrap the raw Results array; an exception from the call
                ' is handed over in Error instead of being thrown on this thread.
                RaiseEvent GetAuthUrlCompleted(Me, New GetAuthUrlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.quatero.de/KalenderAPI/GetServerDateTime", RequestNamespace:="http://www.quatero.de/KalenderAPI/", ResponseNamespace:="http://www.quatero.de/KalenderAPI/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetServerDateTime(ByVal Login As LoginStruct) As GetServerDateTimeResponseStruct
            ' Same blocking pattern as GetAuthUrl; only the login structure is sent and the reply
            ' is cast to the date-time response structure.
            Dim results() As Object = Me.Invoke("GetServerDateTime", New Object() {Login})
            Return CType(results(0),GetServerDateTimeResponseStruct)
        End Function
        
        Public Overloads Sub GetServerDateTimeAsync(ByVal Login As LoginStruct)
            Me.GetServerDateTimeAsync(Login, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback and InvokeAsync pattern as GetAuthUrlAsync, with its own callback
        ''' field and event.
        ''' </summary>
        Public Overloads Sub GetServerDateTimeAsync(ByVal Login As LoginStruct, ByVal userState As Object)
            If (Me.GetServerDateTimeOperationCompleted Is Nothing) Then
                Me.GetServerDateTimeOperationCompleted = AddressOf Me.OnGetServerDateTimeOperationCompleted
            End If
            Me.InvokeAsync("GetServerDateTime", New Object() {Login}, Me.GetServerDateTimeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetServerDateTimeOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to GetServerDateTimeCompleted, the asynchronous reply is
            ' dropped.
            If (Not (Me.GetServerDateTimeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetServerDateTimeCompleted(Me, New GetServerDateTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.quatero.de/KalenderAPI/KalenderListe", RequestNamespace:="http://www.quatero.de/KalenderAPI/", ResponseNamespace:="http://www.quatero.de/KalenderAPI/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KalenderListe(ByVal Login As LoginStruct) As KalenderListeResponseStruct
            ' Blocking call that sends only the login and returns the list response as the first
            ' result element.
            Dim results() As Object = Me.Invoke("KalenderListe", New Object() {Login})
            Return CType(results(0),KalenderListeResponseStruct)
        End Function
        
        Public Overloads Sub KalenderListeAsync(ByVal Login As LoginStruct)
            Me.KalenderListeAsync(Login, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of KalenderListe; the result arrives through KalenderListeCompleted.
        ''' </summary>
        Public Overloads Sub KalenderListeAsync(ByVal Login As LoginStruct, ByVal userState As Object)
            If (Me.KalenderListeOperationCompleted Is Nothing) Then
                Me.KalenderListeOperationCompleted = AddressOf Me.OnKalenderListeOperationCompleted
            End If
            Me.InvokeAsync("KalenderListe", New Object() {Login}, Me.KalenderListeOperationCompleted, userState)
        End Sub
        
        Private Sub OnKalenderListeOperationCompleted(ByVal arg As Object)
            ' The reply is forwarded only if a handler is attached to KalenderListeCompleted.
            If (Not (Me.KalenderListeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KalenderListeCompleted(Me, New KalenderListeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IsNullable False on the array items means Nothing entries in KalList are left out of the
        ''' XML instead of being sent as nil elements, so the server can receive fewer items than
        ''' the array holds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.quatero.de/KalenderAPI/StapelEintragen", RequestNamespace:="http://www.quatero.de/KalenderAPI/", ResponseNamespace:="http://www.quatero.de/KalenderAPI/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StapelEintragen(ByVal Login As LoginStruct, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal KalList() As TerminStruct) As StapelEintragenResponseStruct
            ' The argument array must keep the declared order Login, KalList, because
            ' serialization maps the elements by position onto the wrapped parameters.
            Dim results() As Object = Me.Invoke("StapelEintragen", New Object() {Login, KalList})
            Return CType(results(0),StapelEintragenResponseStruct)
        End Function
        
        Public Overloads Sub StapelEintragenAsync(ByVal Login As LoginStruct, ByVal KalList() As TerminStruct)
            Me.StapelEintragenAsync(Login, KalList, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same array as StapelEintragen; it is only serialized when the request is sent,
        ''' so changing its contents before the call goes out can change what is transmitted.
        ''' </summary>
        Public Overloads Sub StapelEintragenAsync(ByVal Login As LoginStruct, ByVal KalList() As TerminStruct, ByVal userState As Object)
            If (Me.StapelEintragenOperationCompleted Is Nothing) Then
                Me.StapelEintragenOperationCompleted = AddressOf Me.OnStapelEintragenOperationCompleted
            End If
            Me.InvokeAsync("StapelEintragen", New Object() {Login, KalList}, Me.StapelEintragenOperationCompleted, userState)
        End Sub
        
        Private Sub OnStapelEintragenOperationCompleted(ByVal arg As Object)
            ' Results and errors of the batch insert reach the caller only through
            ' StapelEintragenCompleted.
            If (Not (Me.StapelEintragenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StapelEintragenCompleted(Me, New StapelEintragenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.quatero.de/KalenderAPI/TermineLesen", RequestNamespace:="http://www.quatero.de/KalenderAPI/", ResponseNamespace:="http://www.quatero.de/KalenderAPI/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TermineLesen(ByVal Login As LoginStruct, ByVal KalenderID As String, ByVal Changed As Date) As TermineLesenResponseStruct
            ' Three arguments in order Login, KalenderID, Changed; the Date is serialized as an
            ' XML dateTime value.
            Dim results() As Object = Me.Invoke("TermineLesen", New Object() {Login, KalenderID, Changed})
            Return CType(results(0),TermineLesenResponseStruct)
        End Function
        
        Public Overloads Sub TermineLesenAsync(ByVal Login As LoginStruct, ByVal KalenderID As String, ByVal Changed As Date)
            Me.TermineLesenAsync(Login, KalenderID, Changed, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of TermineLesen with the same three arguments plus user state.
        ''' </summary>
        Public Overloads Sub TermineLesenAsync(ByVal Login As LoginStruct, ByVal KalenderID As String, ByVal Changed As Date, ByVal userState As Object)
            If (Me.TermineLesenOperationCompleted Is Nothing) Then
                Me.TermineLesenOperationCompleted = AddressOf Me.OnTermineLesenOperationCompleted
            End If
            Me.InvokeAsync("TermineLesen", New Object() {Login, KalenderID, Changed}, Me.TermineLesenOperationCompleted, userState)
        End Sub
        
        Private Sub OnTermineLesenOperationCompleted(ByVal arg As Object)
            ' Raises TermineLesenCompleted only when a handler exists; otherwise the appointments
            ' read are lost.
            If (Not (Me.TermineLesenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TermineLesenCompleted(Me, New TermineLesenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other operations, this one returns the plain ResponseStruct, and null items
        ''' in KalList are skipped in the XML just as in StapelEintragen.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.quatero.de/KalenderAPI/StapelLoeschen", RequestNamespace:="http://www.quatero.de/KalenderAPI/", ResponseNamespace:="http://www.quatero.de/KalenderAPI/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StapelLoeschen(ByVal Login As LoginStruct, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal KalList() As TerminLöschStruct) As ResponseStruct
            ' Sends Login and the deletion list in that order and casts the single result.
            Dim results() As Object = Me.Invoke("StapelLoeschen", New Object() {Login, KalList})
            Return CType(results(0),ResponseStruct)
        End Function
        
        Public Overloads Sub StapelLoeschenAsync(ByVal Login As LoginStruct, ByVal KalList() As TerminLöschStruct)
            Me.StapelLoeschenAsync(Login, KalList, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous deletion; completion is reported through StapelLoeschenCompleted.
        ''' </summary>
        Public Overloads Sub StapelLoeschenAsync(ByVal Login As LoginStruct, ByVal KalList() As TerminLöschStruct, ByVal userState As Object)
            If (Me.StapelLoeschenOperationCompleted Is Nothing) Then
                Me.StapelLoeschenOperationCompleted = AddressOf Me.OnStapelLoeschenOperationCompleted
            End If
            Me.InvokeAsync("StapelLoeschen", New Object() {Login, KalList}, Me.StapelLoeschenOperationCompleted, userState)
        End Sub
        
        Private Sub OnStapelLoeschenOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome of the asynchronous deletion is not observable.
            If (Not (Me.StapelLoeschenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StapelLoeschenCompleted(Me, New StapelLoeschenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.quatero.de/KalenderAPI/GetAnzahlKalender", RequestNamespace:="http://www.quatero.de/KalenderAPI/", ResponseNamespace:="http://www.quatero.de/KalenderAPI/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAnzahlKalender(ByVal Login As LoginStruct) As GetAnzahlKalenderResponseStruct
            ' Blocking call that sends the login and returns the count response structure.
            Dim results() As Object = Me.Invoke("GetAnzahlKalender", New Object() {Login})
            Return CType(results(0),GetAnzahlKalenderResponseStruct)
        End Function
        
        Public Overloads Sub GetAnzahlKalenderAsync(ByVal Login As LoginStruct)
            Me.GetAnzahlKalenderAsync(Login, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of GetAnzahlKalender with its own callback field.
        ''' </summary>
        Public Overloads Sub GetAnzahlKalenderAsync(ByVal Login As LoginStruct, ByVal userState As Object)
            If (Me.GetAnzahlKalenderOperationCompleted Is Nothing) Then
                Me.GetAnzahlKalenderOperationCompleted = AddressOf Me.OnGetAnzahlKalenderOperationCompleted
            End If
            Me.InvokeAsync("GetAnzahlKalender", New Object() {Login}, Me.GetAnzahlKalenderOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAnzahlKalenderOperationCompleted(ByVal arg As Object)
            ' Raises GetAnzahlKalenderCompleted only if a handler is attached.
            If (Not (Me.GetAnzahlKalenderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAnzahlKalenderCompleted(Me, New GetAnzahlKalenderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes user name and password as separate strings instead of a LoginStruct; AblaufDatum
        ''' is a String and is passed on unchecked, so its format is whatever the server accepts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.quatero.de/KalenderAPI/AnlegenKalenderKunde", RequestNamespace:="http://www.quatero.de/KalenderAPI/", ResponseNamespace:="http://www.quatero.de/KalenderAPI/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AnlegenKalenderKunde(ByVal Benutzer As String, ByVal Passwort As String, ByVal evrovan_KdNr As Integer, ByVal Anzahl As Integer, ByVal AblaufDatum As String, ByVal Kommentar As String) As KalenderUserAnlegenResponseStruct
            ' Six arguments, serialized by position; swapping any two here would send values under
            ' the wrong element names.
            Dim results() As Object = Me.Invoke("AnlegenKalenderKunde", New Object() {Benutzer, Passwort, evrovan_KdNr, Anzahl, AblaufDatum, Kommentar})
            Return CType(results(0),KalenderUserAnlegenResponseStruct)
        End Function
        
        Public Overloads Sub AnlegenKalenderKundeAsync(ByVal Benutzer As String, ByVal Passwort As String, ByVal evrovan_KdNr As Integer, ByVal Anzahl As Integer, ByVal AblaufDatum As String, ByVal Kommentar As String)
            Me.AnlegenKalenderKundeAsync(Benutzer, Passwort, evrovan_KdNr, Anzahl, AblaufDatum, Kommentar, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same six arguments as the blocking form plus user state, sent through InvokeAsync.
        ''' </summary>
        Public Overloads Sub AnlegenKalenderKundeAsync(ByVal Benutzer As String, ByVal Passwort As String, ByVal evrovan_KdNr As Integer, ByVal Anzahl As Integer, ByVal AblaufDatum As String, ByVal Kommentar As String, ByVal userState As Object)
            If (Me.AnlegenKalenderKundeOperationCompleted Is Nothing) Then
                Me.AnlegenKalenderKundeOperationCompleted = AddressOf Me.OnAnlegenKalenderKundeOperationCompleted
            End If
            Me.InvokeAsync("AnlegenKalenderKunde", New Object() {Benutzer, Passwort, evrovan_KdNr, Anzahl, AblaufDatum, Kommentar}, Me.AnlegenKalenderKundeOperationCompleted, userState)
        End Sub
        
        Private Sub OnAnlegenKalenderKundeOperationCompleted(ByVal arg As Object)
            ' The create result is delivered only through AnlegenKalenderKundeCompleted.
            If (Not (Me.AnlegenKalenderKundeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnlegenKalenderKundeCompleted(Me, New AnlegenKalenderKundeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.quatero.de/KalenderAPI/UpdateKalenderKunde", RequestNamespace:="http://www.quatero.de/KalenderAPI/", ResponseNamespace:="http://www.quatero.de/KalenderAPI/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateKalenderKunde(ByVal Benutzer As String, ByVal Passwort As String, ByVal evrovan_KdNr As Integer, ByVal Anzahl As Integer, ByVal AblaufDatum As String, ByVal Kommentar As String) As KalenderUserUpdateResponseStruct
            ' Same parameter list and argument order as AnlegenKalenderKunde, but the reply is
            ' cast to the update response structure.
            Dim results() As Object = Me.Invoke("UpdateKalenderKunde", New Object() {Benutzer, Passwort, evrovan_KdNr, Anzahl, AblaufDatum, Kommentar})
            Return CType(results(0),KalenderUserUpdateResponseStruct)
        End Function
        
        Public Overloads Sub UpdateKalenderKundeAsync(ByVal Benutzer As String, ByVal Passwort As String, ByVal evrovan_KdNr As Integer, ByVal Anzahl As Integer, ByVal AblaufDatum As String, ByVal Kommentar As String)
            Me.UpdateKalenderKundeAsync(Benutzer, Passwort, evrovan_KdNr, Anzahl, AblaufDatum, Kommentar, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of UpdateKalenderKunde; completion is reported through
        ''' UpdateKalenderKundeCompleted.
        ''' </summary>
        Public Overloads Sub UpdateKalenderKundeAsync(ByVal Benutzer As String, ByVal Passwort As String, ByVal evrovan_KdNr As Integer, ByVal Anzahl As Integer, ByVal AblaufDatum As String, ByVal Kommentar As String, ByVal userState As Object)
            If (Me.UpdateKalenderKundeOperationCompleted Is Nothing) Then
                Me.UpdateKalenderKundeOperationCompleted = AddressOf Me.OnUpdateKalenderKundeOperationCompleted
            End If
            Me.InvokeAsync("UpdateKalenderKunde", New Object() {Benutzer, Passwort, evrovan_KdNr, Anzahl, AblaufDatum, Kommentar}, Me.UpdateKalenderKundeOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateKalenderKundeOperationCompleted(ByVal arg As Object)
            ' As with the other operations, the update result is dropped when the event has no
            ' subscribers.
            If (Not (Me.UpdateKalenderKundeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateKalenderKundeCompleted(Me, New UpdateKalenderKundeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base implementation, which cancels the pending asynchronous call started
        ''' with this same userState object; its Completed event then reports Cancelled as True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides which endpoints get automatic default credentials: True only for host localhost
        ''' (compared case-insensitively) on a port of 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing or an empty URL counts as not local, so no credentials are switched on
                ' for an unset endpoint.
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException,
            ' which then propagates out of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
