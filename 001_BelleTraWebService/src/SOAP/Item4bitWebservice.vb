' Wraps a remote SOAP service in a client class with ten operations that all follow one pattern. A
' blocking function sends its arguments through Invoke and casts the first result. The Async
' overloads pass the same argument array to InvokeAsync with a cached callback, which later turns
' the raw completion data into a typed Completed event. The endpoint is read from application
' settings when the object is built, and the shadowed Url and UseDefaultCredentials properties
' share a Boolean flag so that credentials switched on automatically for a local endpoint are
' switched off again if the address moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SOAP
    
    ''' <summary>
    ''' This is the SOAP client proxy for the dorderelWebserviceSoap binding. Each operation has
    ''' three entry points and a private completion handler. One is a blocking call, and two start
    ''' an asynchronous call whose outcome arrives through the matching Completed event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="dorderelWebserviceSoap", [Namespace]:="http://dorderel.example/WebService/")>  _
    Public Class Item4bitWebservice
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached delegate to OnAddArtikelOperationCompleted. It stays Nothing until the first
        ''' AddArtikelAsync call creates it, and that one instance is then handed to every later
        ''' InvokeAsync for this operation.
        ''' </summary>
        Private AddArtikelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy pattern as the field above, holding the callback that AddAngebotAsync passes
        ''' to InvokeAsync.
        ''' </summary>
        Private AddAngebotOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddGesuchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddAnbieterOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled on the first AngebotsSucheAsync call and reused afterwards, like the other
        ''' callback fields.
        ''' </summary>
        Private AngebotsSucheOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GesuchsSucheOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoescheAngebotOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoescheGesuchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KaufeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The last of the ten callback fields, one per operation, each set only by its own Async
        ''' overload.
        ''' </summary>
        Private VerkaufeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False means default credentials were switched on by the constructor for a local endpoint
        ''' and may be switched off by the Url setter. True means the caller's choice, or a remote
        ''' endpoint at construction, must be kept. It starts as False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from settings, then decides about default credentials by where that
        ''' endpoint points.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me runs the shadowed Url setter below, while the flag still holds
            ' its initial False.
            Me.Url = Global.BelleTra.WebService.My.MySettings.Default._dorderelDLL_WebService__x0034_bitWebservice
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowed property sets the flag to True, so the next line must
                ' follow it to mark this choice as automatic. With the two lines swapped, the flag
                ' would stay True and the Url setter would never clear these credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For an endpoint that is not local the flag is fixed at True, so later Url
                ' changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can undo credentials set automatically
        ''' by the constructor. Shadows is not an override, so code holding this object as the base
        ''' type reaches the base property and skips this check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold: the old address is local, the flag is False, and the
                ' new address is not local. Example: built against localhost port 8080
                ' (credentials on, flag False) and then pointed at another host, credentials go
                ' off. Moving to localhost port 9000 keeps them on. If the caller ever assigned
                ' UseDefaultCredentials, nothing changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Using the
                    ' shadowed setter here would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The test above reads MyBase.Url before this assignment, which is why it compares
                ' the old address with the new value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller chose the value, which stops
        ''' the Url setter from overriding it later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by OnAddArtikelOperationCompleted when an AddArtikelAsync call finishes, fails or
        ''' is cancelled. Handlers get back the userState passed to that call.
        ''' </summary>
        Public Event AddArtikelCompleted As AddArtikelCompletedEventHandler
        
        Public Event AddAngebotCompleted As AddAngebotCompletedEventHandler
        
        Public Event AddGesuchCompleted As AddGesuchCompletedEventHandler
        
        Public Event AddAnbieterCompleted As AddAnbieterCompletedEventHandler
        
        Public Event AngebotsSucheCompleted As AngebotsSucheCompletedEventHandler
        
        Public Event GesuchsSucheCompleted As GesuchsSucheCompletedEventHandler
        
        Public Event LoescheAngebotCompleted As LoescheAngebotCompletedEventHandler
        
        Public Event LoescheGesuchCompleted As LoescheGesuchCompletedEventHandler
        
        Public Event KaufeCompleted As KaufeCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnVerkaufeOperationCompleted. Handlers must check Error and Cancelled before
        ''' reading a result.
        ''' </summary>
        Public Event VerkaufeCompleted As VerkaufeCompletedEventHandler
        
        ''' <summary>
        ''' Blocks until the response arrives. Invoke finds the SOAP metadata of the method named
        ''' AddArtikel on this class, so the argument array must list the parameters in declaration
        ''' order. results(0) holds the deserialized return element, and a SOAP fault or transport
        ''' failure is thrown as an exception instead of being returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dorderel.example/WebService/AddArtikel", RequestNamespace:="http://dorderel.example/WebService/", ResponseNamespace:="http://dorderel.example/WebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddArtikel(ByVal Login As LoginStruct, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal ArtikelListe() As ArtikelStruct) As AddArtikelResponseStruct
            Dim results() As Object = Me.Invoke("AddArtikel", New Object() {Login, ArtikelListe})
            Return CType(results(0),AddArtikelResponseStruct)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the Completed event reports Nothing in UserState for
        ''' this call.
        ''' </summary>
        Public Overloads Sub AddArtikelAsync(ByVal Login As LoginStruct, ByVal ArtikelListe() As ArtikelStruct)
            Me.AddArtikelAsync(Login, ArtikelListe, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once while the request runs in the background. The outcome reaches
        ''' OnAddArtikelOperationCompleted, posted to the synchronization context that was current
        ''' when this method was called, such as a UI thread.
        ''' </summary>
        Public Overloads Sub AddArtikelAsync(ByVal Login As LoginStruct, ByVal ArtikelListe() As ArtikelStruct, ByVal userState As Object)
            ' Builds the delegate on first use and keeps it in the field, so repeated calls do not
            ' allocate a new one.
            If (Me.AddArtikelOperationCompleted Is Nothing) Then
                Me.AddArtikelOperationCompleted = AddressOf Me.OnAddArtikelOperationCompleted
            End If
            Me.InvokeAsync("AddArtikel", New Object() {Login, ArtikelListe}, Me.AddArtikelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished AddArtikelAsync call. arg is the InvokeCompletedEventArgs
        ''' supplied by the base class, and its Results, Error, Cancelled and UserState are copied
        ''' into the typed event arguments.
        ''' </summary>
        Private Sub OnAddArtikelOperationCompleted(ByVal arg As Object)
            ' AddArtikelCompletedEvent is the hidden backing delegate Visual Basic creates for the
            ' event. Testing it skips the cast and allocation when no handler is attached, in
            ' which case the outcome is simply dropped.
            If (Not (Me.AddArtikelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddArtikelCompleted(Me, New AddArtikelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dorderel.example/WebService/AddAngebot", RequestNamespace:="http://dorderel.example/WebService/", ResponseNamespace:="http://dorderel.example/WebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddAngebot(ByVal Login As LoginStruct, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal AngebotsListe() As AddAngebotsStruct) As AddAngebotResponseStruct
            Dim results() As Object = Me.Invoke("AddAngebot", New Object() {Login, AngebotsListe})
            Return CType(results(0),AddAngebotResponseStruct)
        End Function
        
        Public Overloads Sub AddAngebotAsync(ByVal Login As LoginStruct, ByVal AngebotsListe() As AddAngebotsStruct)
            Me.AddAngebotAsync(Login, AngebotsListe, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same flow as AddArtikelAsync: the argument order in the array must match the blocking
        ''' AddAngebot signature, because both use the same operation metadata.
        ''' </summary>
        Public Overloads Sub AddAngebotAsync(ByVal Login As LoginStruct, ByVal AngebotsListe() As AddAngebotsStruct, ByVal userState As Object)
            If (Me.AddAngebotOperationCompleted Is Nothing) Then
                Me.AddAngebotOperationCompleted = AddressOf Me.OnAddAngebotOperationCompleted
            End If
            Me.InvokeAsync("AddAngebot", New Object() {Login, AngebotsListe}, Me.AddAngebotOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the raw completion data in AddAngebotCompletedEventArgs only when someone listens.
        ''' </summary>
        Private Sub OnAddAngebotOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddAngebotCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddAngebotCompleted(Me, New AddAngebotCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Note the return type AddGesucheResponseStruct, which differs from the operation name.
        ''' The cast must match the type the response deserializes to.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dorderel.example/WebService/AddGesuch", RequestNamespace:="http://dorderel.example/WebService/", ResponseNamespace:="http://dorderel.example/WebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddGesuch(ByVal Login As LoginStruct, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal GesuchsListe() As GesuchsStruct) As AddGesucheResponseStruct
            Dim results() As Object = Me.Invoke("AddGesuch", New Object() {Login, GesuchsListe})
            Return CType(results(0),AddGesucheResponseStruct)
        End Function
        
        Public Overloads Sub AddGesuchAsync(ByVal Login As LoginStruct, ByVal GesuchsListe() As GesuchsStruct)
            Me.AddGesuchAsync(Login, GesuchsListe, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels with the request and comes back unchanged in the Completed event. It
        ''' is also the key CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub AddGesuchAsync(ByVal Login As LoginStruct, ByVal GesuchsListe() As GesuchsStruct, ByVal userState As Object)
            If (Me.AddGesuchOperationCompleted Is Nothing) Then
                Me.AddGesuchOperationCompleted = AddressOf Me.OnAddGesuchOperationCompleted
            End If
            Me.InvokeAsync("AddGesuch", New Object() {Login, GesuchsListe}, Me.AddGesuchOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddGesuchOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddGesuchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddGesuchCompleted(Me, New AddGesuchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the Add operations above, this one takes a single AnbieterStruct rather than an
        ''' array and returns the shared ResponseStruct.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dorderel.example/WebService/AddAnbieter", RequestNamespace:="http://dorderel.example/WebService/", ResponseNamespace:="http://dorderel.example/WebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddAnbieter(ByVal Login As LoginStruct, ByVal Anbieter As AnbieterStruct) As ResponseStruct
            Dim results() As Object = Me.Invoke("AddAnbieter", New Object() {Login, Anbieter})
            Return CType(results(0),ResponseStruct)
        End Function
        
        Public Overloads Sub AddAnbieterAsync(ByVal Login As LoginStruct, ByVal Anbieter As AnbieterStruct)
            Me.AddAnbieterAsync(Login, Anbieter, Nothing)
        End Sub
        
        Public Overloads Sub AddAnbieterAsync(ByVal Login As LoginStruct, ByVal Anbieter As AnbieterStruct, ByVal userState As Object)
            If (Me.AddAnbieterOperationCompleted Is Nothing) Then
                Me.AddAnbieterOperationCompleted = AddressOf Me.OnAddAnbieterOperationCompleted
            End If
            Me.InvokeAsync("AddAnbieter", New Object() {Login, Anbieter}, Me.AddAnbieterOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddAnbieterOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddAnbieterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddAnbieterCompleted(Me, New AddAnbieterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three arguments are sent. The Boolean EigenListe sits between Login and SuchListe, and
        ''' the object array below keeps that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dorderel.example/WebService/AngebotsSuche", RequestNamespace:="http://dorderel.example/WebService/", ResponseNamespace:="http://dorderel.example/WebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AngebotsSuche(ByVal Login As LoginStruct, ByVal EigenListe As Boolean, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal SuchListe() As AngebotsSuchItemStruct) As AngebotsSuchResponseStruct
            Dim results() As Object = Me.Invoke("AngebotsSuche", New Object() {Login, EigenListe, SuchListe})
            Return CType(results(0),AngebotsSuchResponseStruct)
        End Function
        
        Public Overloads Sub AngebotsSucheAsync(ByVal Login As LoginStruct, ByVal EigenListe As Boolean, ByVal SuchListe() As AngebotsSuchItemStruct)
            Me.AngebotsSucheAsync(Login, EigenListe, SuchListe, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Async overload packs the same three arguments in the same order as AngebotsSuche, so
        ''' both produce identical request bodies.
        ''' </summary>
        Public Overloads Sub AngebotsSucheAsync(ByVal Login As LoginStruct, ByVal EigenListe As Boolean, ByVal SuchListe() As AngebotsSuchItemStruct, ByVal userState As Object)
            If (Me.AngebotsSucheOperationCompleted Is Nothing) Then
                Me.AngebotsSucheOperationCompleted = AddressOf Me.OnAngebotsSucheOperationCompleted
            End If
            Me.InvokeAsync("AngebotsSuche", New Object() {Login, EigenListe, SuchListe}, Me.AngebotsSucheOperationCompleted, userState)
        End Sub
        
        Private Sub OnAngebotsSucheOperationCompleted(ByVal arg As Object)
            If (Not (Me.AngebotsSucheCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AngebotsSucheCompleted(Me, New AngebotsSucheCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirrors AngebotsSuche with GesuchsSuchItemStruct items and a GesuchsSuchResponseStruct
        ''' result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dorderel.example/WebService/GesuchsSuche", RequestNamespace:="http://dorderel.example/WebService/", ResponseNamespace:="http://dorderel.example/WebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GesuchsSuche(ByVal Login As LoginStruct, ByVal EigenListe As Boolean, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal SuchListe() As GesuchsSuchItemStruct) As GesuchsSuchResponseStruct
            Dim results() As Object = Me.Invoke("GesuchsSuche", New Object() {Login, EigenListe, SuchListe})
            Return CType(results(0),GesuchsSuchResponseStruct)
        End Function
        
        Public Overloads Sub GesuchsSucheAsync(ByVal Login As LoginStruct, ByVal EigenListe As Boolean, ByVal SuchListe() As GesuchsSuchItemStruct)
            Me.GesuchsSucheAsync(Login, EigenListe, SuchListe, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily wires OnGesuchsSucheOperationCompleted before starting the background call.
        ''' </summary>
        Public Overloads Sub GesuchsSucheAsync(ByVal Login As LoginStruct, ByVal EigenListe As Boolean, ByVal SuchListe() As GesuchsSuchItemStruct, ByVal userState As Object)
            If (Me.GesuchsSucheOperationCompleted Is Nothing) Then
                Me.GesuchsSucheOperationCompleted = AddressOf Me.OnGesuchsSucheOperationCompleted
            End If
            Me.InvokeAsync("GesuchsSuche", New Object() {Login, EigenListe, SuchListe}, Me.GesuchsSucheOperationCompleted, userState)
        End Sub
        
        Private Sub OnGesuchsSucheOperationCompleted(ByVal arg As Object)
            If (Not (Me.GesuchsSucheCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GesuchsSucheCompleted(Me, New GesuchsSucheCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' LoeschListe is a plain String array. Unlike the struct arrays above, it carries no
        ''' XmlArrayItemAttribute, so its items use the default array-item serialization.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dorderel.example/WebService/LoescheAngebot", RequestNamespace:="http://dorderel.example/WebService/", ResponseNamespace:="http://dorderel.example/WebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoescheAngebot(ByVal Login As LoginStruct, ByVal LoeschListe() As String) As ResponseStruct
            Dim results() As Object = Me.Invoke("LoescheAngebot", New Object() {Login, LoeschListe})
            Return CType(results(0),ResponseStruct)
        End Function
        
        Public Overloads Sub LoescheAngebotAsync(ByVal Login As LoginStruct, ByVal LoeschListe() As String)
            Me.LoescheAngebotAsync(Login, LoeschListe, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the background request for LoescheAngebot. An empty array is sent as is, and this
        ''' class adds no check of its own.
        ''' </summary>
        Public Overloads Sub LoescheAngebotAsync(ByVal Login As LoginStruct, ByVal LoeschListe() As String, ByVal userState As Object)
            If (Me.LoescheAngebotOperationCompleted Is Nothing) Then
                Me.LoescheAngebotOperationCompleted = AddressOf Me.OnLoescheAngebotOperationCompleted
            End If
            Me.InvokeAsync("LoescheAngebot", New Object() {Login, LoeschListe}, Me.LoescheAngebotOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoescheAngebotOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoescheAngebotCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoescheAngebotCompleted(Me, New LoescheAngebotCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as LoescheAngebot, sending the String array to the LoescheGesuch operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dorderel.example/WebService/LoescheGesuch", RequestNamespace:="http://dorderel.example/WebService/", ResponseNamespace:="http://dorderel.example/WebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoescheGesuch(ByVal Login As LoginStruct, ByVal LoeschListe() As String) As ResponseStruct
            Dim results() As Object = Me.Invoke("LoescheGesuch", New Object() {Login, LoeschListe})
            Return CType(results(0),ResponseStruct)
        End Function
        
        Public Overloads Sub LoescheGesuchAsync(ByVal Login As LoginStruct, ByVal LoeschListe() As String)
            Me.LoescheGesuchAsync(Login, LoeschListe, Nothing)
        End Sub
        
        Public Overloads Sub LoescheGesuchAsync(ByVal Login As LoginStruct, ByVal LoeschListe() As String, ByVal userState As Object)
            If (Me.LoescheGesuchOperationCompleted Is Nothing) Then
                Me.LoescheGesuchOperationCompleted = AddressOf Me.OnLoescheGesuchOperationCompleted
            End If
            Me.InvokeAsync("LoescheGesuch", New Object() {Login, LoeschListe}, Me.LoescheGesuchOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoescheGesuchOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoescheGesuchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoescheGesuchCompleted(Me, New LoescheGesuchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Menge is a Decimal and is boxed into the Object array. It is serialized as an XML
        ''' decimal, which keeps the exact value without binary rounding.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dorderel.example/WebService/Kaufe", RequestNamespace:="http://dorderel.example/WebService/", ResponseNamespace:="http://dorderel.example/WebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Kaufe(ByVal Login As LoginStruct, ByVal AngebotsGUID As String, ByVal Menge As Decimal) As ResponseStruct
            Dim results() As Object = Me.Invoke("Kaufe", New Object() {Login, AngebotsGUID, Menge})
            Return CType(results(0),ResponseStruct)
        End Function
        
        Public Overloads Sub KaufeAsync(ByVal Login As LoginStruct, ByVal AngebotsGUID As String, ByVal Menge As Decimal)
            Me.KaufeAsync(Login, AngebotsGUID, Menge, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the background Kaufe request with the same three values, in the same order, that
        ''' the blocking Kaufe sends.
        ''' </summary>
        Public Overloads Sub KaufeAsync(ByVal Login As LoginStruct, ByVal AngebotsGUID As String, ByVal Menge As Decimal, ByVal userState As Object)
            If (Me.KaufeOperationCompleted Is Nothing) Then
                Me.KaufeOperationCompleted = AddressOf Me.OnKaufeOperationCompleted
            End If
            Me.InvokeAsync("Kaufe", New Object() {Login, AngebotsGUID, Menge}, Me.KaufeOperationCompleted, userState)
        End Sub
        
        Private Sub OnKaufeOperationCompleted(ByVal arg As Object)
            If (Not (Me.KaufeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KaufeCompleted(Me, New KaufeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirrors Kaufe but identifies the target through GesuchsGUID. The GUID is passed as a
        ''' string, and this class does not check its format.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dorderel.example/WebService/Verkaufe", RequestNamespace:="http://dorderel.example/WebService/", ResponseNamespace:="http://dorderel.example/WebService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Verkaufe(ByVal Login As LoginStruct, ByVal GesuchsGUID As String, ByVal Menge As Decimal) As ResponseStruct
            Dim results() As Object = Me.Invoke("Verkaufe", New Object() {Login, GesuchsGUID, Menge})
            Return CType(results(0),ResponseStruct)
        End Function
        
        Public Overloads Sub VerkaufeAsync(ByVal Login As LoginStruct, ByVal GesuchsGUID As String, ByVal Menge As Decimal)
            Me.VerkaufeAsync(Login, GesuchsGUID, Menge, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the Verkaufe callback, then hands it to InvokeAsync with the caller's
        ''' state.
        ''' </summary>
        Public Overloads Sub VerkaufeAsync(ByVal Login As LoginStruct, ByVal GesuchsGUID As String, ByVal Menge As Decimal, ByVal userState As Object)
            If (Me.VerkaufeOperationCompleted Is Nothing) Then
                Me.VerkaufeOperationCompleted = AddressOf Me.OnVerkaufeOperationCompleted
            End If
            Me.InvokeAsync("Verkaufe", New Object() {Login, GesuchsGUID, Menge}, Me.VerkaufeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Last of the ten completion handlers. It converts the base class's result into
        ''' VerkaufeCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnVerkaufeOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerkaufeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VerkaufeCompleted(Me, New VerkaufeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending call started with the same
        ''' userState. That call's Completed event still fires, with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as a local development endpoint. The constructor and
        ''' the Url setter both call it to decide about default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returns False for Nothing or for the String.Empty instance itself. Is compares
            ' references here, so any other string goes on to be parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The string must be an absolute URI. A relative or malformed one makes the Uri
            ' constructor throw UriFormatException, which reaches the constructor or Url setter
            ' that called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Only a host spelled localhost, in any letter case, on port 1024 or higher counts as
            ' local. A loopback IP literal or an address on the default port 80 does not. Example:
            ' localhost:8080 gives True, LOCALHOST:8080 also gives True, and localhost with no
            ' port gives 80 and therefore False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
