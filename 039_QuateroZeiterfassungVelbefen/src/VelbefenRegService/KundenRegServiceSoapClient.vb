' Wraps a SOAP web service for a WCF client through a single class derived from ClientBase(Of
' KundenRegServiceSoap), with two cooperating members for each service operation. The interface
' member takes a complete request message object and hands it unchanged to the channel that
' ClientBase builds from the chosen endpoint. The public wrapper of the same operation builds that
' request, fills its Body from plain arguments, calls the interface member through a cast to the
' contract, and for functions unwraps the Result field of the response Body. Every call is
' synchronous and blocks until a reply or a fault arrives, and no member catches exceptions.
' Almost every operation takes a Login first, and the operations fall into Get, Insert, Update and
' Delete groups over two families of record types, an RA-typed family and an LS-prefixed family.
Option Strict Off
Option Explicit On

Imports System.ServiceModel

Namespace VelbefenRegService
    
    ''' <summary>
    ''' Derives from ClientBase(Of KundenRegServiceSoap), which owns the channel factory, the
    ''' channel and the communication state, and implements the same contract, so every operation
    ''' can be reached through the interface as well as through the wrappers. Because ClientBase is
    ''' an ICommunicationObject, a transport error or timeout can leave an instance in the Faulted
    ''' state, after which further calls on it throw. Such an instance is ended with Abort and
    ''' replaced, since Close on it can throw too. DebuggerStepThrough makes the debugger step over
    ''' these members instead of stopping inside them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class KundenRegServiceSoapClient
        Inherits ClientBase(Of KundenRegServiceSoap)
        Implements KundenRegServiceSoap
        
        ''' <summary>
        ''' Reads the one client endpoint configured for the KundenRegServiceSoap contract.
        ''' ClientBase throws InvalidOperationException when the configuration holds no such
        ''' endpoint or more than one, so once a second endpoint for this contract is added, callers
        ''' must switch to a named overload. No connection is made here; the channel opens on the
        ''' first operation call.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configuration endpoint element whose name attribute equals
        ''' endpointConfigurationName and takes the binding, address and behaviors all from that
        ''' element. A name that matches no endpoint makes this constructor throw rather than the
        ''' first call.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding and behaviors of the named configuration entry but replaces its
        ''' address with remoteAddress. That address is parsed as an absolute URI, so a malformed
        ''' string fails here in the constructor and not on the first call.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Works like the string overload, but the address arrives as an EndpointAddress, which can
        ''' also carry an endpoint identity and address headers that a bare string cannot express.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client from code alone and reads no configuration. Security mode, message
        ''' size limits and timeouts must therefore already be set on the Binding object passed in.
        ''' A binding that does not match what the service expects shows up as an exception on the
        ''' first call, not in this constructor.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Contract member for DeleteNotiz: it hands the prepared request to the ClientBase
        ''' channel, which serializes it into a SOAP message, sends it and deserializes the reply
        ''' into a DeleteNotizResponse. EditorBrowsable Advanced keeps it out of the default
        ''' IntelliSense list, so callers normally see the argument-style wrapper below. Code that
        ''' already holds a filled DeleteNotizRequest can still call this member through the
        ''' interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteNotiz(ByVal request As DeleteNotizRequest) As DeleteNotizResponse Implements KundenRegServiceSoap.DeleteNotiz
            ' Channel is the proxy that ClientBase creates, and the first call through it also
            ' opens the client if Open was never called. Faults and transport errors are raised
            ' from this line and pass through the wrapper untouched, because no member of this
            ' class catches anything.
            Return MyBase.Channel.DeleteNotiz(request)
        End Function
        
        ''' <summary>
        ''' Sends one Notiz object, not an array, whereas UpdateNotiz and InsertNotiz further down
        ''' take Notiz arrays. A caller holding the array from GetNotizen must therefore pick an
        ''' element or loop over it here. A normal return only means the service answered without a
        ''' fault.
        ''' </summary>
        Public Sub DeleteNotiz(ByVal log As Login, ByVal notiz As Notiz)
            ' The request and its Body are separate objects. The Body is created at once because
            ' every following assignment writes through inValue.Body.
            Dim inValue As DeleteNotizRequest = New DeleteNotizRequest()
            inValue.Body = New DeleteNotizRequestBody()
            inValue.Body.log = log
            inValue.Body.notiz = notiz
            ' Casting Me to KundenRegServiceSoap dispatches to whichever class member carries
            ' Implements KundenRegServiceSoap.DeleteNotiz, whatever that member's own name is.
            ' Every wrapper in this class uses the same cast to reach its forwarding counterpart.
            Dim retVal As DeleteNotizResponse = CType(Me,KundenRegServiceSoap).DeleteNotiz(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards the prepared DeleteAdressgruppenRequest unchanged. Because it keeps the bare
        ''' operation name, it sits beside the wrapper as an overload, and VB overload resolution
        ''' picks it only when the argument is a request object.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteAdressgruppen(ByVal request As DeleteAdressgruppenRequest) As DeleteAdressgruppenResponse Implements KundenRegServiceSoap.DeleteAdressgruppen
            Return MyBase.Channel.DeleteAdressgruppen(request)
        End Function
        
        ''' <summary>
        ''' Targets a single RAAdressgruppe. DeleteLSAdressgruppen below is a different contract
        ''' operation with its own request type that sends only the Login, so neither can stand in
        ''' for the other.
        ''' </summary>
        Public Sub DeleteAdressgruppen(ByVal log As Login, ByVal ag As RAAdressgruppe)
            Dim inValue As DeleteAdressgruppenRequest = New DeleteAdressgruppenRequest()
            inValue.Body = New DeleteAdressgruppenRequestBody()
            inValue.Body.log = log
            inValue.Body.ag = ag
            Dim retVal As DeleteAdressgruppenResponse = CType(Me,KundenRegServiceSoap).DeleteAdressgruppen(inValue)
        End Sub
        
        ''' <summary>
        ''' This member carries a namespace-and-interface prefix in its name, yet its Implements
        ''' clause binds it to KundenRegServiceSoap.DeleteLSAdressen. Renaming the method leaves the
        ''' wiring intact, while editing the Implements clause changes which operation the wrapper
        ''' reaches.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSAdressen(ByVal request As DeleteLSAdressenRequest) As DeleteLSAdressenResponse Implements KundenRegServiceSoap.DeleteLSAdressen
            Return MyBase.Channel.DeleteLSAdressen(request)
        End Function
        
        ''' <summary>
        ''' The request body carries nothing but the Login, so the client cannot narrow this call to
        ''' particular Adresse records; any scoping is left to the service. GetLSAdressen and
        ''' InsertLSAdressen are the read and insert under the same name.
        ''' </summary>
        Public Sub DeleteLSAdressen(ByVal log As Login)
            Dim inValue As DeleteLSAdressenRequest = New DeleteLSAdressenRequest()
            inValue.Body = New DeleteLSAdressenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSAdressenResponse = CType(Me,KundenRegServiceSoap).DeleteLSAdressen(inValue)
        End Sub
        
        ''' <summary>
        ''' Bound to DeleteLSAdressgruppen only through its Implements clause. The wrapper below has
        ''' a different name and reaches this member solely through the interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSAdressgruppen(ByVal request As DeleteLSAdressgruppenRequest) As DeleteLSAdressgruppenResponse Implements KundenRegServiceSoap.DeleteLSAdressgruppen
            Return MyBase.Channel.DeleteLSAdressgruppen(request)
        End Function
        
        ''' <summary>
        ''' Same-name counterpart of GetLSAdressgruppen and InsertLSAdressgruppen, which exchange
        ''' Adressgruppen arrays. Unlike DeleteAdressgruppen above, it names no record at all.
        ''' </summary>
        Public Sub DeleteLSAdressgruppen(ByVal log As Login)
            Dim inValue As DeleteLSAdressgruppenRequest = New DeleteLSAdressgruppenRequest()
            inValue.Body = New DeleteLSAdressgruppenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSAdressgruppenResponse = CType(Me,KundenRegServiceSoap).DeleteLSAdressgruppen(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSAnfahrtenRequest to the channel. The calling thread blocks until the
        ''' reply arrives or the binding's SendTimeout runs out; that timeout is one minute unless
        ''' the binding sets another value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSAnfahrten(ByVal request As DeleteLSAnfahrtenRequest) As DeleteLSAnfahrtenResponse Implements KundenRegServiceSoap.DeleteLSAnfahrten
            Return MyBase.Channel.DeleteLSAnfahrten(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete under the Anfahrten name. Anfahrt arrays reach the service through
        ''' InsertLSAnfahrten and also as one of the arguments of InsertLSBenutzerData.
        ''' </summary>
        Public Sub DeleteLSAnfahrten(ByVal log As Login)
            Dim inValue As DeleteLSAnfahrtenRequest = New DeleteLSAnfahrtenRequest()
            inValue.Body = New DeleteLSAnfahrtenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSAnfahrtenResponse = CType(Me,KundenRegServiceSoap).DeleteLSAnfahrten(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSArbeitszeitmodell; the request object is neither inspected nor
        ''' altered before it reaches the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSArbeitszeitmodell(ByVal request As DeleteLSArbeitszeitmodellRequest) As DeleteLSArbeitszeitmodellResponse Implements KundenRegServiceSoap.DeleteLSArbeitszeitmodell
            Return MyBase.Channel.DeleteLSArbeitszeitmodell(request)
        End Function
        
        ''' <summary>
        ''' Uses the singular name, while the insert is spelled InsertLSArbeitszeitmodelle and the
        ''' read GetLSArbeitszeitmodell returns an Arbeitszeitmodell array. A search by operation
        ''' name has to cover both spellings.
        ''' </summary>
        Public Sub DeleteLSArbeitszeitmodell(ByVal log As Login)
            Dim inValue As DeleteLSArbeitszeitmodellRequest = New DeleteLSArbeitszeitmodellRequest()
            inValue.Body = New DeleteLSArbeitszeitmodellRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSArbeitszeitmodellResponse = CType(Me,KundenRegServiceSoap).DeleteLSArbeitszeitmodell(inValue)
        End Sub
        
        ''' <summary>
        ''' Returns the whole DeleteLSArtikelResponse message, as the interface contract declares,
        ''' even though the matching wrapper is a Sub.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSArtikel(ByVal request As DeleteLSArtikelRequest) As DeleteLSArtikelResponse Implements KundenRegServiceSoap.DeleteLSArtikel
            Return MyBase.Channel.DeleteLSArtikel(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete whose same-name counterparts GetLSArtikel and InsertLSArtikel use
        ''' Artikel arrays. It is a separate operation from DeleteLSAuftragArtikel, which pairs with
        ''' ArtikelBestell data.
        ''' </summary>
        Public Sub DeleteLSArtikel(ByVal log As Login)
            Dim inValue As DeleteLSArtikelRequest = New DeleteLSArtikelRequest()
            inValue.Body = New DeleteLSArtikelRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSArtikelResponse = CType(Me,KundenRegServiceSoap).DeleteLSArtikel(inValue)
        End Sub
        
        ''' <summary>
        ''' Bound to DeleteLSAuftragArtikel, spelled without an s. The read is GetLSAuftragsArtikel
        ''' and the insert InsertLSAuftragsartikel, the latter with a lower-case a, so all three
        ''' spellings matter when searching.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSAuftragArtikel(ByVal request As DeleteLSAuftragArtikelRequest) As DeleteLSAuftragArtikelResponse Implements KundenRegServiceSoap.DeleteLSAuftragArtikel
            Return MyBase.Channel.DeleteLSAuftragArtikel(request)
        End Function
        
        ''' <summary>
        ''' The request body has a single log field, so two calls with the same Login send identical
        ''' bodies. Any difference in effect can only come from service-side state.
        ''' </summary>
        Public Sub DeleteLSAuftragArtikel(ByVal log As Login)
            Dim inValue As DeleteLSAuftragArtikelRequest = New DeleteLSAuftragArtikelRequest()
            inValue.Body = New DeleteLSAuftragArtikelRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSAuftragArtikelResponse = CType(Me,KundenRegServiceSoap).DeleteLSAuftragArtikel(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSAufgaben by plain forwarding. A FaultException returned by the
        ''' service is raised here as is, without being translated into another exception type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSAufgaben(ByVal request As DeleteLSAufgabenRequest) As DeleteLSAufgabenResponse Implements KundenRegServiceSoap.DeleteLSAufgaben
            Return MyBase.Channel.DeleteLSAufgaben(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete matching GetLSAufgaben and InsertLSAufgaben, which carry Aufgabe
        ''' arrays.
        ''' </summary>
        Public Sub DeleteLSAufgaben(ByVal log As Login)
            Dim inValue As DeleteLSAufgabenRequest = New DeleteLSAufgabenRequest()
            inValue.Body = New DeleteLSAufgabenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSAufgabenResponse = CType(Me,KundenRegServiceSoap).DeleteLSAufgaben(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSAuftraegeRequest. No field of this class caches data between calls, so
        ''' each invocation is a fresh round trip to the service.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSAuftraege(ByVal request As DeleteLSAuftraegeRequest) As DeleteLSAuftraegeResponse Implements KundenRegServiceSoap.DeleteLSAuftraege
            Return MyBase.Channel.DeleteLSAuftraege(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete. Its same-name read GetLSAuftraege returns AuftragL elements, and
        ''' InsertLSAuftraege sends that same type.
        ''' </summary>
        Public Sub DeleteLSAuftraege(ByVal log As Login)
            Dim inValue As DeleteLSAuftraegeRequest = New DeleteLSAuftraegeRequest()
            inValue.Body = New DeleteLSAuftraegeRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSAuftraegeResponse = CType(Me,KundenRegServiceSoap).DeleteLSAuftraege(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSAusloesen. After Abort or Close has been called on this client, a
        ''' call through Channel throws instead of sending.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSAusloesen(ByVal request As DeleteLSAusloesenRequest) As DeleteLSAusloesenResponse Implements KundenRegServiceSoap.DeleteLSAusloesen
            Return MyBase.Channel.DeleteLSAusloesen(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete paired by name with GetLSAusloesen and InsertLSAusloesen, which
        ''' exchange Ausloese arrays.
        ''' </summary>
        Public Sub DeleteLSAusloesen(ByVal log As Login)
            Dim inValue As DeleteLSAusloesenRequest = New DeleteLSAusloesenRequest()
            inValue.Body = New DeleteLSAusloesenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSAusloesenResponse = CType(Me,KundenRegServiceSoap).DeleteLSAusloesen(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSImportAZM under the prefixed name; the interface cast in the wrapper
        ''' is the only route this class uses to reach it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSImportAZM(ByVal request As DeleteLSImportAZMRequest) As DeleteLSImportAZMResponse Implements KundenRegServiceSoap.DeleteLSImportAZM
            Return MyBase.Channel.DeleteLSImportAZM(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete in the Import group. GetLSImportAZM returns AZMI arrays and
        ''' InsertLSImportAZM sends them.
        ''' </summary>
        Public Sub DeleteLSImportAZM(ByVal log As Login)
            Dim inValue As DeleteLSImportAZMRequest = New DeleteLSImportAZMRequest()
            inValue.Body = New DeleteLSImportAZMRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSImportAZMResponse = CType(Me,KundenRegServiceSoap).DeleteLSImportAZM(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSBenutzerRequest. It has no type relation to DeleteBenutzer near the end
        ''' of the class, which sends an RABenutzer array.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSBenutzer(ByVal request As DeleteLSBenutzerRequest) As DeleteLSBenutzerResponse Implements KundenRegServiceSoap.DeleteLSBenutzer
            Return MyBase.Channel.DeleteLSBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for the Benutzer name. A Benutzer also comes back from GetLSAdmin and
        ''' goes out through InsertLSBenutzerData and UpdateLSBenutzer, so this record type travels
        ''' over several operations.
        ''' </summary>
        Public Sub DeleteLSBenutzer(ByVal log As Login)
            Dim inValue As DeleteLSBenutzerRequest = New DeleteLSBenutzerRequest()
            inValue.Body = New DeleteLSBenutzerRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSBenutzerResponse = CType(Me,KundenRegServiceSoap).DeleteLSBenutzer(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSBSDaten. The contract is expressed as request and response messages,
        ''' so a Response type exists here even though the wrapper returns nothing.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSBSDaten(ByVal request As DeleteLSBSDatenRequest) As DeleteLSBSDatenResponse Implements KundenRegServiceSoap.DeleteLSBSDaten
            Return MyBase.Channel.DeleteLSBSDaten(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete paired by name with GetLSBSDaten and InsertLSBSDaten, which exchange
        ''' BSDaten arrays.
        ''' </summary>
        Public Sub DeleteLSBSDaten(ByVal log As Login)
            Dim inValue As DeleteLSBSDatenRequest = New DeleteLSBSDatenRequest()
            inValue.Body = New DeleteLSBSDatenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSBSDatenResponse = CType(Me,KundenRegServiceSoap).DeleteLSBSDaten(inValue)
        End Sub
        
        ''' <summary>
        ''' Bound to DeleteLSCheckliste, the singular operation. DeleteLSChecklisten below is a
        ''' separate contract member with its own request type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSCheckliste(ByVal request As DeleteLSChecklisteRequest) As DeleteLSChecklisteResponse Implements KundenRegServiceSoap.DeleteLSCheckliste
            Return MyBase.Channel.DeleteLSCheckliste(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for the singular name, whose read GetLSCheckliste returns Checkliste
        ''' arrays. It does not also send DeleteLSChecklisten, so clearing both groups takes two
        ''' calls.
        ''' </summary>
        Public Sub DeleteLSCheckliste(ByVal log As Login)
            Dim inValue As DeleteLSChecklisteRequest = New DeleteLSChecklisteRequest()
            inValue.Body = New DeleteLSChecklisteRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSChecklisteResponse = CType(Me,KundenRegServiceSoap).DeleteLSCheckliste(inValue)
        End Sub
        
        ''' <summary>
        ''' Bound to DeleteLSChecklisten, the plural operation, which is distinct from
        ''' DeleteLSCheckliste above.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSChecklisten(ByVal request As DeleteLSChecklistenRequest) As DeleteLSChecklistenResponse Implements KundenRegServiceSoap.DeleteLSChecklisten
            Return MyBase.Channel.DeleteLSChecklisten(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete matching GetLSChecklisten and InsertLSChecklisten, which use the
        ''' Checklisten type rather than Checkliste.
        ''' </summary>
        Public Sub DeleteLSChecklisten(ByVal log As Login)
            Dim inValue As DeleteLSChecklistenRequest = New DeleteLSChecklistenRequest()
            inValue.Body = New DeleteLSChecklistenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSChecklistenResponse = CType(Me,KundenRegServiceSoap).DeleteLSChecklisten(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSDay. Day and Tag are two different record types in this contract,
        ''' each with its own set of operations.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSDay(ByVal request As DeleteLSDayRequest) As DeleteLSDayResponse Implements KundenRegServiceSoap.DeleteLSDay
            Return MyBase.Channel.DeleteLSDay(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for the Day name read by GetLSDay. It is a separate operation from
        ''' DeleteLSTage, which pairs with Tag arrays.
        ''' </summary>
        Public Sub DeleteLSDay(ByVal log As Login)
            Dim inValue As DeleteLSDayRequest = New DeleteLSDayRequest()
            inValue.Body = New DeleteLSDayRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSDayResponse = CType(Me,KundenRegServiceSoap).DeleteLSDay(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards the request. The SOAP operation is chosen by the contract method invoked on
        ''' Channel, here DeleteLSEinstellungen, not by any field in the request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSEinstellungen(ByVal request As DeleteLSEinstellungenRequest) As DeleteLSEinstellungenResponse Implements KundenRegServiceSoap.DeleteLSEinstellungen
            Return MyBase.Channel.DeleteLSEinstellungen(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete in the LS family, whose read returns Einstellungen arrays. The RA
        ''' family keeps GetEinstellungen and UpdateEinstellungen with the RAEinstellung type and
        ''' has no delete operation in this class.
        ''' </summary>
        Public Sub DeleteLSEinstellungen(ByVal log As Login)
            Dim inValue As DeleteLSEinstellungenRequest = New DeleteLSEinstellungenRequest()
            inValue.Body = New DeleteLSEinstellungenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSEinstellungenResponse = CType(Me,KundenRegServiceSoap).DeleteLSEinstellungen(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSFahrtkosten by direct forwarding, with no checks of its own.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSFahrtkosten(ByVal request As DeleteLSFahrtkostenRequest) As DeleteLSFahrtkostenResponse Implements KundenRegServiceSoap.DeleteLSFahrtkosten
            Return MyBase.Channel.DeleteLSFahrtkosten(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete matching GetLSFahrtkosten and InsertLSFahrtkosten, both typed on
        ''' Fahrtkosten arrays.
        ''' </summary>
        Public Sub DeleteLSFahrtkosten(ByVal log As Login)
            Dim inValue As DeleteLSFahrtkostenRequest = New DeleteLSFahrtkostenRequest()
            inValue.Body = New DeleteLSFahrtkostenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSFahrtkostenResponse = CType(Me,KundenRegServiceSoap).DeleteLSFahrtkosten(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSFeiertageRequest; a communication error here can leave the whole client
        ''' faulted, not just this operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSFeiertage(ByVal request As DeleteLSFeiertageRequest) As DeleteLSFeiertageResponse Implements KundenRegServiceSoap.DeleteLSFeiertage
            Return MyBase.Channel.DeleteLSFeiertage(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for the name whose read returns Feiertag arrays. Feiertag data reaches
        ''' the service through InsertLSFeiertage and also through the Feiertag array argument of
        ''' InsertLSBenutzerData.
        ''' </summary>
        Public Sub DeleteLSFeiertage(ByVal log As Login)
            Dim inValue As DeleteLSFeiertageRequest = New DeleteLSFeiertageRequest()
            inValue.Body = New DeleteLSFeiertageRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSFeiertageResponse = CType(Me,KundenRegServiceSoap).DeleteLSFeiertage(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSHaendler under the prefixed name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSHaendler(ByVal request As DeleteLSHaendlerRequest) As DeleteLSHaendlerResponse Implements KundenRegServiceSoap.DeleteLSHaendler
            Return MyBase.Channel.DeleteLSHaendler(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete paired with GetLSHaendler and InsertLSHaendler over Haendler arrays.
        ''' Haendler also appears as the last argument of InsertLSBenutzerData.
        ''' </summary>
        Public Sub DeleteLSHaendler(ByVal log As Login)
            Dim inValue As DeleteLSHaendlerRequest = New DeleteLSHaendlerRequest()
            inValue.Body = New DeleteLSHaendlerRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSHaendlerResponse = CType(Me,KundenRegServiceSoap).DeleteLSHaendler(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSImportierteAuftragszeiten; the long request type name is the
        ''' contract's own and must match the interface exactly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSImportierteAuftragszeiten(ByVal request As DeleteLSImportierteAuftragszeitenRequest) As DeleteLSImportierteAuftragszeitenResponse Implements KundenRegServiceSoap.DeleteLSImportierteAuftragszeiten
            Return MyBase.Channel.DeleteLSImportierteAuftragszeiten(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete. The insert for the same element type IAuftragsZeiten is named
        ''' InsertLSImportierteArbeitszeiten, with Arbeitszeiten in place of Auftragszeiten, so the
        ''' pair is easy to miss when searching.
        ''' </summary>
        Public Sub DeleteLSImportierteAuftragszeiten(ByVal log As Login)
            Dim inValue As DeleteLSImportierteAuftragszeitenRequest = New DeleteLSImportierteAuftragszeitenRequest()
            inValue.Body = New DeleteLSImportierteAuftragszeitenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSImportierteAuftragszeitenResponse = CType(Me,KundenRegServiceSoap).DeleteLSImportierteAuftragszeiten(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSImportWARequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSImportWA(ByVal request As DeleteLSImportWARequest) As DeleteLSImportWAResponse Implements KundenRegServiceSoap.DeleteLSImportWA
            Return MyBase.Channel.DeleteLSImportWA(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for the Import_WochenAbweichung data read by GetLSImportWA. It is a
        ''' separate operation from DeleteLSWochenAbweichungen, which pairs with the
        ''' WochenAbweichung type.
        ''' </summary>
        Public Sub DeleteLSImportWA(ByVal log As Login)
            Dim inValue As DeleteLSImportWARequest = New DeleteLSImportWARequest()
            inValue.Body = New DeleteLSImportWARequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSImportWAResponse = CType(Me,KundenRegServiceSoap).DeleteLSImportWA(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSImportTARequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSImportTA(ByVal request As DeleteLSImportTARequest) As DeleteLSImportTAResponse Implements KundenRegServiceSoap.DeleteLSImportTA
            Return MyBase.Channel.DeleteLSImportTA(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for the Import_TagesAbweichung data read by GetLSImportTA.
        ''' DeleteLSTagesAbweichungen is the separate operation for the TagesAbweichung type.
        ''' </summary>
        Public Sub DeleteLSImportTA(ByVal log As Login)
            Dim inValue As DeleteLSImportTARequest = New DeleteLSImportTARequest()
            inValue.Body = New DeleteLSImportTARequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSImportTAResponse = CType(Me,KundenRegServiceSoap).DeleteLSImportTA(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSKFZ; its read counterpart on the interface is GetLSKFZs, with a
        ''' trailing s.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSKFZ(ByVal request As DeleteLSKFZRequest) As DeleteLSKFZResponse Implements KundenRegServiceSoap.DeleteLSKFZ
            Return MyBase.Channel.DeleteLSKFZ(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for KFZ records. Besides InsertLSKFZ, KFZ arrays are also sent as an
        ''' argument of InsertLSBenutzerData.
        ''' </summary>
        Public Sub DeleteLSKFZ(ByVal log As Login)
            Dim inValue As DeleteLSKFZRequest = New DeleteLSKFZRequest()
            inValue.Body = New DeleteLSKFZRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSKFZResponse = CType(Me,KundenRegServiceSoap).DeleteLSKFZ(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSKontakte by forwarding.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSKontakte(ByVal request As DeleteLSKontakteRequest) As DeleteLSKontakteResponse Implements KundenRegServiceSoap.DeleteLSKontakte
            Return MyBase.Channel.DeleteLSKontakte(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete matching GetLSKontakte and InsertLSKontakte, which use the singular
        ''' element type Kontakt.
        ''' </summary>
        Public Sub DeleteLSKontakte(ByVal log As Login)
            Dim inValue As DeleteLSKontakteRequest = New DeleteLSKontakteRequest()
            inValue.Body = New DeleteLSKontakteRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSKontakteResponse = CType(Me,KundenRegServiceSoap).DeleteLSKontakte(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSKostenstellenRequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSKostenstellen(ByVal request As DeleteLSKostenstellenRequest) As DeleteLSKostenstellenResponse Implements KundenRegServiceSoap.DeleteLSKostenstellen
            Return MyBase.Channel.DeleteLSKostenstellen(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete paired with GetLSKostenstellen and InsertLSKostenstellen over
        ''' Kostenstelle arrays, a type that InsertLSBenutzerData also carries. It is distinct from
        ''' DeleteLSImportKostenstelle.
        ''' </summary>
        Public Sub DeleteLSKostenstellen(ByVal log As Login)
            Dim inValue As DeleteLSKostenstellenRequest = New DeleteLSKostenstellenRequest()
            inValue.Body = New DeleteLSKostenstellenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSKostenstellenResponse = CType(Me,KundenRegServiceSoap).DeleteLSKostenstellen(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSImportKostenstelle. The matching read is named GetLSImportKost, not
        ''' GetLSImportKostenstelle.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSImportKostenstelle(ByVal request As DeleteLSImportKostenstelleRequest) As DeleteLSImportKostenstelleResponse Implements KundenRegServiceSoap.DeleteLSImportKostenstelle
            Return MyBase.Channel.DeleteLSImportKostenstelle(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for the KoStI data that GetLSImportKost returns and
        ''' InsertLSImportKostenstelle sends.
        ''' </summary>
        Public Sub DeleteLSImportKostenstelle(ByVal log As Login)
            Dim inValue As DeleteLSImportKostenstelleRequest = New DeleteLSImportKostenstelleRequest()
            inValue.Body = New DeleteLSImportKostenstelleRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSImportKostenstelleResponse = CType(Me,KundenRegServiceSoap).DeleteLSImportKostenstelle(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSKunden under the prefixed name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSKunden(ByVal request As DeleteLSKundenRequest) As DeleteLSKundenResponse Implements KundenRegServiceSoap.DeleteLSKunden
            Return MyBase.Channel.DeleteLSKunden(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for the Kunde type used by GetLSKunden and InsertLSKunden. It differs
        ''' from DeleteKunden at the end of the class, which sends an ArrayOfInt, and from the
        ''' Anwdaten-based operations such as GetKunden.
        ''' </summary>
        Public Sub DeleteLSKunden(ByVal log As Login)
            Dim inValue As DeleteLSKundenRequest = New DeleteLSKundenRequest()
            inValue.Body = New DeleteLSKundenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSKundenResponse = CType(Me,KundenRegServiceSoap).DeleteLSKunden(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSMaschinenRequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSMaschinen(ByVal request As DeleteLSMaschinenRequest) As DeleteLSMaschinenResponse Implements KundenRegServiceSoap.DeleteLSMaschinen
            Return MyBase.Channel.DeleteLSMaschinen(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete paired with GetLSMaschinen and InsertLSMaschinen over Maschine arrays.
        ''' Maschine arrays also go out through InsertLSBenutzerData.
        ''' </summary>
        Public Sub DeleteLSMaschinen(ByVal log As Login)
            Dim inValue As DeleteLSMaschinenRequest = New DeleteLSMaschinenRequest()
            inValue.Body = New DeleteLSMaschinenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSMaschinenResponse = CType(Me,KundenRegServiceSoap).DeleteLSMaschinen(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSMessprotokolle by forwarding.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSMessprotokolle(ByVal request As DeleteLSMessprotokolleRequest) As DeleteLSMessprotokolleResponse Implements KundenRegServiceSoap.DeleteLSMessprotokolle
            Return MyBase.Channel.DeleteLSMessprotokolle(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete matching GetLSMessprotokolle and InsertLSMessprotokolle, whose element
        ''' type is Messprotokoll. DeleteLSMesswerte is a separate call.
        ''' </summary>
        Public Sub DeleteLSMessprotokolle(ByVal log As Login)
            Dim inValue As DeleteLSMessprotokolleRequest = New DeleteLSMessprotokolleRequest()
            inValue.Body = New DeleteLSMessprotokolleRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSMessprotokolleResponse = CType(Me,KundenRegServiceSoap).DeleteLSMessprotokolle(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSMesswerteRequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSMesswerte(ByVal request As DeleteLSMesswerteRequest) As DeleteLSMesswerteResponse Implements KundenRegServiceSoap.DeleteLSMesswerte
            Return MyBase.Channel.DeleteLSMesswerte(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete matching GetLSMesswerte and InsertLSMesswerte over Messwerte arrays.
        ''' It is independent of DeleteLSMessprotokolle above.
        ''' </summary>
        Public Sub DeleteLSMesswerte(ByVal log As Login)
            Dim inValue As DeleteLSMesswerteRequest = New DeleteLSMesswerteRequest()
            inValue.Body = New DeleteLSMesswerteRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSMesswerteResponse = CType(Me,KundenRegServiceSoap).DeleteLSMesswerte(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSMGWS under the prefixed name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSMGWS(ByVal request As DeleteLSMGWSRequest) As DeleteLSMGWSResponse Implements KundenRegServiceSoap.DeleteLSMGWS
            Return MyBase.Channel.DeleteLSMGWS(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete paired with GetLSMGWS and InsertLSMGWS over MGWS arrays.
        ''' </summary>
        Public Sub DeleteLSMGWS(ByVal log As Login)
            Dim inValue As DeleteLSMGWSRequest = New DeleteLSMGWSRequest()
            inValue.Body = New DeleteLSMGWSRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSMGWSResponse = CType(Me,KundenRegServiceSoap).DeleteLSMGWS(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSMobileGeraeteRequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSMobileGeraete(ByVal request As DeleteLSMobileGeraeteRequest) As DeleteLSMobileGeraeteResponse Implements KundenRegServiceSoap.DeleteLSMobileGeraete
            Return MyBase.Channel.DeleteLSMobileGeraete(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete whose same-name read and insert use the element type MobilesGe.
        ''' </summary>
        Public Sub DeleteLSMobileGeraete(ByVal log As Login)
            Dim inValue As DeleteLSMobileGeraeteRequest = New DeleteLSMobileGeraeteRequest()
            inValue.Body = New DeleteLSMobileGeraeteRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSMobileGeraeteResponse = CType(Me,KundenRegServiceSoap).DeleteLSMobileGeraete(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSMonate by forwarding.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSMonate(ByVal request As DeleteLSMonateRequest) As DeleteLSMonateResponse Implements KundenRegServiceSoap.DeleteLSMonate
            Return MyBase.Channel.DeleteLSMonate(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete matching GetLSMonate and InsertLSMonate, whose element type is Monat.
        ''' </summary>
        Public Sub DeleteLSMonate(ByVal log As Login)
            Dim inValue As DeleteLSMonateRequest = New DeleteLSMonateRequest()
            inValue.Body = New DeleteLSMonateRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSMonateResponse = CType(Me,KundenRegServiceSoap).DeleteLSMonate(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSImportPersonalRequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSImportPersonal(ByVal request As DeleteLSImportPersonalRequest) As DeleteLSImportPersonalResponse Implements KundenRegServiceSoap.DeleteLSImportPersonal
            Return MyBase.Channel.DeleteLSImportPersonal(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for the PersI data that GetLSImportPersonal returns and
        ''' InsertLSImportPersonal sends.
        ''' </summary>
        Public Sub DeleteLSImportPersonal(ByVal log As Login)
            Dim inValue As DeleteLSImportPersonalRequest = New DeleteLSImportPersonalRequest()
            inValue.Body = New DeleteLSImportPersonalRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSImportPersonalResponse = CType(Me,KundenRegServiceSoap).DeleteLSImportPersonal(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSProfile under the prefixed name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSProfile(ByVal request As DeleteLSProfileRequest) As DeleteLSProfileResponse Implements KundenRegServiceSoap.DeleteLSProfile
            Return MyBase.Channel.DeleteLSProfile(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for the LS Profil type. DeleteProfil at the end of the class is a
        ''' different operation that names one RAProfil.
        ''' </summary>
        Public Sub DeleteLSProfile(ByVal log As Login)
            Dim inValue As DeleteLSProfileRequest = New DeleteLSProfileRequest()
            inValue.Body = New DeleteLSProfileRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSProfileResponse = CType(Me,KundenRegServiceSoap).DeleteLSProfile(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSProjekteRequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSProjekte(ByVal request As DeleteLSProjekteRequest) As DeleteLSProjekteResponse Implements KundenRegServiceSoap.DeleteLSProjekte
            Return MyBase.Channel.DeleteLSProjekte(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete matching GetLSProjekte and InsertLSProjekte, whose element type is
        ''' Projekt.
        ''' </summary>
        Public Sub DeleteLSProjekte(ByVal log As Login)
            Dim inValue As DeleteLSProjekteRequest = New DeleteLSProjekteRequest()
            inValue.Body = New DeleteLSProjekteRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSProjekteResponse = CType(Me,KundenRegServiceSoap).DeleteLSProjekte(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSTage by forwarding.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSTage(ByVal request As DeleteLSTageRequest) As DeleteLSTageResponse Implements KundenRegServiceSoap.DeleteLSTage
            Return MyBase.Channel.DeleteLSTage(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for the Tag type read by GetLSTage. It is separate from DeleteLSDay,
        ''' which pairs with Day.
        ''' </summary>
        Public Sub DeleteLSTage(ByVal log As Login)
            Dim inValue As DeleteLSTageRequest = New DeleteLSTageRequest()
            inValue.Body = New DeleteLSTageRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSTageResponse = CType(Me,KundenRegServiceSoap).DeleteLSTage(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSTagesAbweichungenRequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSTagesAbweichungen(ByVal request As DeleteLSTagesAbweichungenRequest) As DeleteLSTagesAbweichungenResponse Implements KundenRegServiceSoap.DeleteLSTagesAbweichungen
            Return MyBase.Channel.DeleteLSTagesAbweichungen(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for TagesAbweichung data. The imported variant Import_TagesAbweichung
        ''' has its own DeleteLSImportTA.
        ''' </summary>
        Public Sub DeleteLSTagesAbweichungen(ByVal log As Login)
            Dim inValue As DeleteLSTagesAbweichungenRequest = New DeleteLSTagesAbweichungenRequest()
            inValue.Body = New DeleteLSTagesAbweichungenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSTagesAbweichungenResponse = CType(Me,KundenRegServiceSoap).DeleteLSTagesAbweichungen(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSTerminarten under the prefixed name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSTerminarten(ByVal request As DeleteLSTerminartenRequest) As DeleteLSTerminartenResponse Implements KundenRegServiceSoap.DeleteLSTerminarten
            Return MyBase.Channel.DeleteLSTerminarten(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete matching GetLSTerminarten and InsertLSTerminarten over Terminart
        ''' arrays. Terminart arrays are also carried by InsertLSBenutzerData.
        ''' </summary>
        Public Sub DeleteLSTerminarten(ByVal log As Login)
            Dim inValue As DeleteLSTerminartenRequest = New DeleteLSTerminartenRequest()
            inValue.Body = New DeleteLSTerminartenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSTerminartenResponse = CType(Me,KundenRegServiceSoap).DeleteLSTerminarten(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSTextbausteineRequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSTextbausteine(ByVal request As DeleteLSTextbausteineRequest) As DeleteLSTextbausteineResponse Implements KundenRegServiceSoap.DeleteLSTextbausteine
            Return MyBase.Channel.DeleteLSTextbausteine(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete matching GetLSTextbausteine and InsertLSTextbausteine, whose element
        ''' type is Textbaustein.
        ''' </summary>
        Public Sub DeleteLSTextbausteine(ByVal log As Login)
            Dim inValue As DeleteLSTextbausteineRequest = New DeleteLSTextbausteineRequest()
            inValue.Body = New DeleteLSTextbausteineRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSTextbausteineResponse = CType(Me,KundenRegServiceSoap).DeleteLSTextbausteine(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSUeberstunden by forwarding.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSUeberstunden(ByVal request As DeleteLSUeberstundenRequest) As DeleteLSUeberstundenResponse Implements KundenRegServiceSoap.DeleteLSUeberstunden
            Return MyBase.Channel.DeleteLSUeberstunden(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete. The element type used by the read and insert is spelled UeberStunden,
        ''' with a capital S, unlike the operation names.
        ''' </summary>
        Public Sub DeleteLSUeberstunden(ByVal log As Login)
            Dim inValue As DeleteLSUeberstundenRequest = New DeleteLSUeberstundenRequest()
            inValue.Body = New DeleteLSUeberstundenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSUeberstundenResponse = CType(Me,KundenRegServiceSoap).DeleteLSUeberstunden(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSVorlagenRequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSVorlagen(ByVal request As DeleteLSVorlagenRequest) As DeleteLSVorlagenResponse Implements KundenRegServiceSoap.DeleteLSVorlagen
            Return MyBase.Channel.DeleteLSVorlagen(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete matching GetLSVorlagen and InsertLSVorlagen, whose element type is
        ''' Vorlage.
        ''' </summary>
        Public Sub DeleteLSVorlagen(ByVal log As Login)
            Dim inValue As DeleteLSVorlagenRequest = New DeleteLSVorlagenRequest()
            inValue.Body = New DeleteLSVorlagenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSVorlagenResponse = CType(Me,KundenRegServiceSoap).DeleteLSVorlagen(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSWochenAbweichungen under the prefixed name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSWochenAbweichungen(ByVal request As DeleteLSWochenAbweichungenRequest) As DeleteLSWochenAbweichungenResponse Implements KundenRegServiceSoap.DeleteLSWochenAbweichungen
            Return MyBase.Channel.DeleteLSWochenAbweichungen(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for WochenAbweichung data. The imported variant
        ''' Import_WochenAbweichung has its own DeleteLSImportWA.
        ''' </summary>
        Public Sub DeleteLSWochenAbweichungen(ByVal log As Login)
            Dim inValue As DeleteLSWochenAbweichungenRequest = New DeleteLSWochenAbweichungenRequest()
            inValue.Body = New DeleteLSWochenAbweichungenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSWochenAbweichungenResponse = CType(Me,KundenRegServiceSoap).DeleteLSWochenAbweichungen(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSExportZeitenRequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSExportZeiten(ByVal request As DeleteLSExportZeitenRequest) As DeleteLSExportZeitenResponse Implements KundenRegServiceSoap.DeleteLSExportZeiten
            Return MyBase.Channel.DeleteLSExportZeiten(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for the ZeitE data read by GetLSExportZeiten. It is separate from
        ''' DeleteLSImportZeiten, which pairs with ZeitI.
        ''' </summary>
        Public Sub DeleteLSExportZeiten(ByVal log As Login)
            Dim inValue As DeleteLSExportZeitenRequest = New DeleteLSExportZeitenRequest()
            inValue.Body = New DeleteLSExportZeitenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSExportZeitenResponse = CType(Me,KundenRegServiceSoap).DeleteLSExportZeiten(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements DeleteLSImportZeiten by forwarding.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSImportZeiten(ByVal request As DeleteLSImportZeitenRequest) As DeleteLSImportZeitenResponse Implements KundenRegServiceSoap.DeleteLSImportZeiten
            Return MyBase.Channel.DeleteLSImportZeiten(request)
        End Function
        
        ''' <summary>
        ''' Login-only delete for ZeitI data. The Export and Import time groups are cleared by two
        ''' different calls.
        ''' </summary>
        Public Sub DeleteLSImportZeiten(ByVal log As Login)
            Dim inValue As DeleteLSImportZeitenRequest = New DeleteLSImportZeitenRequest()
            inValue.Body = New DeleteLSImportZeitenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSImportZeitenResponse = CType(Me,KundenRegServiceSoap).DeleteLSImportZeiten(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards DeleteLSZulagenRequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSZulagen(ByVal request As DeleteLSZulagenRequest) As DeleteLSZulagenResponse Implements KundenRegServiceSoap.DeleteLSZulagen
            Return MyBase.Channel.DeleteLSZulagen(request)
        End Function
        
        ''' <summary>
        ''' Last Login-only delete in this block, matching GetLSZulagen and InsertLSZulagen over
        ''' Zulage arrays, a type InsertLSBenutzerData also carries. DeleteLSData further down also
        ''' sends only the Login.
        ''' </summary>
        Public Sub DeleteLSZulagen(ByVal log As Login)
            Dim inValue As DeleteLSZulagenRequest = New DeleteLSZulagenRequest()
            inValue.Body = New DeleteLSZulagenRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSZulagenResponse = CType(Me,KundenRegServiceSoap).DeleteLSZulagen(inValue)
        End Sub
        
        ''' <summary>
        ''' Keeps the bare name GetKundenDaten, so it overloads with the wrapper below. A
        ''' GetKundenDatenRequest argument selects this member, while a Login plus an Integer
        ''' selects the wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetKundenDaten(ByVal request As GetKundenDatenRequest) As GetKundenDatenResponse Implements KundenRegServiceSoap.GetKundenDaten
            Return MyBase.Channel.GetKundenDaten(request)
        End Function
        
        ''' <summary>
        ''' Reads a single Anwdaten, not an array, for the given id. The id is sent exactly as
        ''' passed; zero or negative values are not checked on the client.
        ''' </summary>
        Public Function GetKundenDaten(ByVal log As Login, ByVal id As Integer) As Anwdaten
            Dim inValue As GetKundenDatenRequest = New GetKundenDatenRequest()
            inValue.Body = New GetKundenDatenRequestBody()
            inValue.Body.log = log
            inValue.Body.id = id
            Dim retVal As GetKundenDatenResponse = CType(Me,KundenRegServiceSoap).GetKundenDaten(inValue)
            ' The result is read from the response Body without a check, so a Nothing result
            ' reaches the caller unchanged, and a reply without a Body raises
            ' NullReferenceException here.
            Return retVal.Body.GetKundenDatenResult
        End Function
        
        ''' <summary>
        ''' Bare-name contract member for GetUpdateHistorie, overloaded with the wrapper that takes
        ''' Login and prog.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetUpdateHistorie(ByVal request As GetUpdateHistorieRequest) As GetUpdateHistorieResponse Implements KundenRegServiceSoap.GetUpdateHistorie
            Return MyBase.Channel.GetUpdateHistorie(request)
        End Function
        
        ''' <summary>
        ''' Sends prog as an Integer next to the Login and returns UpdateHis elements. GetUpdateHis
        ''' below returns the same element type without any prog value.
        ''' </summary>
        Public Function GetUpdateHistorie(ByVal log As Login, ByVal prog As Integer) As UpdateHis()
            Dim inValue As GetUpdateHistorieRequest = New GetUpdateHistorieRequest()
            inValue.Body = New GetUpdateHistorieRequestBody()
            inValue.Body.log = log
            inValue.Body.prog = prog
            Dim retVal As GetUpdateHistorieResponse = CType(Me,KundenRegServiceSoap).GetUpdateHistorie(inValue)
            ' The UpdateHis array is returned exactly as deserialized; no copy, sort or filter is
            ' applied on the client.
            Return retVal.Body.GetUpdateHistorieResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetKunden, reached through the interface cast in the
        ''' wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetKunden(ByVal request As GetKundenRequest) As GetKundenResponse Implements KundenRegServiceSoap.GetKunden
            Return MyBase.Channel.GetKunden(request)
        End Function
        
        ''' <summary>
        ''' Returns Anwdaten elements, the same type that UpdateKunde, UpdateKunden,
        ''' UpdateKundenDaten and InsertKunde send. Records read here can therefore be edited and
        ''' sent back through those calls.
        ''' </summary>
        Public Function GetKunden(ByVal log As Login) As Anwdaten()
            Dim inValue As GetKundenRequest = New GetKundenRequest()
            inValue.Body = New GetKundenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetKundenResponse = CType(Me,KundenRegServiceSoap).GetKunden(inValue)
            Return retVal.Body.GetKundenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetBenutzer.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetBenutzer(ByVal request As GetBenutzerRequest) As GetBenutzerResponse Implements KundenRegServiceSoap.GetBenutzer
            Return MyBase.Channel.GetBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Returns the RA-family RABenutzer type, which UpdateBenutzer, InsertBenutzer and
        ''' DeleteBenutzer accept. GetLSBenutzer returns the different Benutzer type.
        ''' </summary>
        Public Function GetBenutzer(ByVal log As Login) As RABenutzer()
            Dim inValue As GetBenutzerRequest = New GetBenutzerRequest()
            inValue.Body = New GetBenutzerRequestBody()
            inValue.Body.log = log
            Dim retVal As GetBenutzerResponse = CType(Me,KundenRegServiceSoap).GetBenutzer(inValue)
            Return retVal.Body.GetBenutzerResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetUpdateHis.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetUpdateHis(ByVal request As GetUpdateHisRequest) As GetUpdateHisResponse Implements KundenRegServiceSoap.GetUpdateHis
            Return MyBase.Channel.GetUpdateHis(request)
        End Function
        
        ''' <summary>
        ''' Login-only read of UpdateHis elements. These arrays fit UpdateHistorie and
        ''' DeleteUpdateHistorie, and single elements fit InsertUpdateHistorie.
        ''' </summary>
        Public Function GetUpdateHis(ByVal log As Login) As UpdateHis()
            Dim inValue As GetUpdateHisRequest = New GetUpdateHisRequest()
            inValue.Body = New GetUpdateHisRequestBody()
            inValue.Body.log = log
            Dim retVal As GetUpdateHisResponse = CType(Me,KundenRegServiceSoap).GetUpdateHis(inValue)
            Return retVal.Body.GetUpdateHisResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetProfils.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetProfils(ByVal request As GetProfilsRequest) As GetProfilsResponse Implements KundenRegServiceSoap.GetProfils
            Return MyBase.Channel.GetProfils(request)
        End Function
        
        ''' <summary>
        ''' Returns RAProfil elements for UpdateProfil, InsertProfil and DeleteProfil. GetLSProfile
        ''' returns the separate Profil type.
        ''' </summary>
        Public Function GetProfils(ByVal log As Login) As RAProfil()
            Dim inValue As GetProfilsRequest = New GetProfilsRequest()
            inValue.Body = New GetProfilsRequestBody()
            inValue.Body.log = log
            Dim retVal As GetProfilsResponse = CType(Me,KundenRegServiceSoap).GetProfils(inValue)
            Return retVal.Body.GetProfilsResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetEinstellungen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetEinstellungen(ByVal request As GetEinstellungenRequest) As GetEinstellungenResponse Implements KundenRegServiceSoap.GetEinstellungen
            Return MyBase.Channel.GetEinstellungen(request)
        End Function
        
        ''' <summary>
        ''' Returns RAEinstellung elements. UpdateEinstellungen takes one such element at a time, so
        ''' changing several needs several calls.
        ''' </summary>
        Public Function GetEinstellungen(ByVal log As Login) As RAEinstellung()
            Dim inValue As GetEinstellungenRequest = New GetEinstellungenRequest()
            inValue.Body = New GetEinstellungenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetEinstellungenResponse = CType(Me,KundenRegServiceSoap).GetEinstellungen(inValue)
            Return retVal.Body.GetEinstellungenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetNotizen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetNotizen(ByVal request As GetNotizenRequest) As GetNotizenResponse Implements KundenRegServiceSoap.GetNotizen
            Return MyBase.Channel.GetNotizen(request)
        End Function
        
        ''' <summary>
        ''' Returns Notiz elements. DeleteNotiz takes one of them, while UpdateNotiz and InsertNotiz
        ''' take arrays.
        ''' </summary>
        Public Function GetNotizen(ByVal log As Login) As Notiz()
            Dim inValue As GetNotizenRequest = New GetNotizenRequest()
            inValue.Body = New GetNotizenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetNotizenResponse = CType(Me,KundenRegServiceSoap).GetNotizen(inValue)
            Return retVal.Body.GetNotizenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSAdressen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSAdressen(ByVal request As GetLSAdressenRequest) As GetLSAdressenResponse Implements KundenRegServiceSoap.GetLSAdressen
            Return MyBase.Channel.GetLSAdressen(request)
        End Function
        
        ''' <summary>
        ''' Login-only read returning Adresse elements, the type InsertLSAdressen sends back.
        ''' </summary>
        Public Function GetLSAdressen(ByVal log As Login) As Adresse()
            Dim inValue As GetLSAdressenRequest = New GetLSAdressenRequest()
            inValue.Body = New GetLSAdressenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSAdressenResponse = CType(Me,KundenRegServiceSoap).GetLSAdressen(inValue)
            ' Any element count, including none or Nothing, is passed through as received; the
            ' wrapper adds no default.
            Return retVal.Body.GetLSAdressenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSAdressgruppen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSAdressgruppen(ByVal request As GetLSAdressgruppenRequest) As GetLSAdressgruppenResponse Implements KundenRegServiceSoap.GetLSAdressgruppen
            Return MyBase.Channel.GetLSAdressgruppen(request)
        End Function
        
        ''' <summary>
        ''' Returns the LS-family Adressgruppen type, which InsertLSAdressgruppen and
        ''' InsertLSBenutzerData send. GetAdressgruppen further down returns RAAdressgruppe instead.
        ''' </summary>
        Public Function GetLSAdressgruppen(ByVal log As Login) As Adressgruppen()
            Dim inValue As GetLSAdressgruppenRequest = New GetLSAdressgruppenRequest()
            inValue.Body = New GetLSAdressgruppenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSAdressgruppenResponse = CType(Me,KundenRegServiceSoap).GetLSAdressgruppen(inValue)
            Return retVal.Body.GetLSAdressgruppenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSAnfahrten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSAnfahrten(ByVal request As GetLSAnfahrtenRequest) As GetLSAnfahrtenResponse Implements KundenRegServiceSoap.GetLSAnfahrten
            Return MyBase.Channel.GetLSAnfahrten(request)
        End Function
        
        ''' <summary>
        ''' Returns Anfahrt elements, the type sent by InsertLSAnfahrten and by
        ''' InsertLSBenutzerData.
        ''' </summary>
        Public Function GetLSAnfahrten(ByVal log As Login) As Anfahrt()
            Dim inValue As GetLSAnfahrtenRequest = New GetLSAnfahrtenRequest()
            inValue.Body = New GetLSAnfahrtenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSAnfahrtenResponse = CType(Me,KundenRegServiceSoap).GetLSAnfahrten(inValue)
            Return retVal.Body.GetLSAnfahrtenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSArbeitszeitmodell.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSArbeitszeitmodell(ByVal request As GetLSArbeitszeitmodellRequest) As GetLSArbeitszeitmodellResponse Implements KundenRegServiceSoap.GetLSArbeitszeitmodell
            Return MyBase.Channel.GetLSArbeitszeitmodell(request)
        End Function
        
        ''' <summary>
        ''' Returns an Arbeitszeitmodell array, although InsertLSBenutzerData takes just one
        ''' Arbeitszeitmodell. Passing a result there means choosing an element.
        ''' </summary>
        Public Function GetLSArbeitszeitmodell(ByVal log As Login) As Arbeitszeitmodell()
            Dim inValue As GetLSArbeitszeitmodellRequest = New GetLSArbeitszeitmodellRequest()
            inValue.Body = New GetLSArbeitszeitmodellRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSArbeitszeitmodellResponse = CType(Me,KundenRegServiceSoap).GetLSArbeitszeitmodell(inValue)
            Return retVal.Body.GetLSArbeitszeitmodellResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSArtikel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSArtikel(ByVal request As GetLSArtikelRequest) As GetLSArtikelResponse Implements KundenRegServiceSoap.GetLSArtikel
            Return MyBase.Channel.GetLSArtikel(request)
        End Function
        
        ''' <summary>
        ''' Login-only read returning Artikel elements for InsertLSArtikel.
        ''' </summary>
        Public Function GetLSArtikel(ByVal log As Login) As Artikel()
            Dim inValue As GetLSArtikelRequest = New GetLSArtikelRequest()
            inValue.Body = New GetLSArtikelRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSArtikelResponse = CType(Me,KundenRegServiceSoap).GetLSArtikel(inValue)
            Return retVal.Body.GetLSArtikelResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSAuftragsArtikel, spelled with an s unlike
        ''' DeleteLSAuftragArtikel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSAuftragsArtikel(ByVal request As GetLSAuftragsArtikelRequest) As GetLSAuftragsArtikelResponse Implements KundenRegServiceSoap.GetLSAuftragsArtikel
            Return MyBase.Channel.GetLSAuftragsArtikel(request)
        End Function
        
        ''' <summary>
        ''' Returns ArtikelBestell elements, the type InsertLSAuftragsartikel sends.
        ''' </summary>
        Public Function GetLSAuftragsArtikel(ByVal log As Login) As ArtikelBestell()
            Dim inValue As GetLSAuftragsArtikelRequest = New GetLSAuftragsArtikelRequest()
            inValue.Body = New GetLSAuftragsArtikelRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSAuftragsArtikelResponse = CType(Me,KundenRegServiceSoap).GetLSAuftragsArtikel(inValue)
            Return retVal.Body.GetLSAuftragsArtikelResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSAufgaben.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSAufgaben(ByVal request As GetLSAufgabenRequest) As GetLSAufgabenResponse Implements KundenRegServiceSoap.GetLSAufgaben
            Return MyBase.Channel.GetLSAufgaben(request)
        End Function
        
        ''' <summary>
        ''' Login-only read returning Aufgabe elements, the type InsertLSAufgaben sends.
        ''' </summary>
        Public Function GetLSAufgaben(ByVal log As Login) As Aufgabe()
            Dim inValue As GetLSAufgabenRequest = New GetLSAufgabenRequest()
            inValue.Body = New GetLSAufgabenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSAufgabenResponse = CType(Me,KundenRegServiceSoap).GetLSAufgaben(inValue)
            Return retVal.Body.GetLSAufgabenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSAuftraege.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSAuftraege(ByVal request As GetLSAuftraegeRequest) As GetLSAuftraegeResponse Implements KundenRegServiceSoap.GetLSAuftraege
            Return MyBase.Channel.GetLSAuftraege(request)
        End Function
        
        ''' <summary>
        ''' Returns AuftragL elements, the type InsertLSAuftraege sends.
        ''' </summary>
        Public Function GetLSAuftraege(ByVal log As Login) As AuftragL()
            Dim inValue As GetLSAuftraegeRequest = New GetLSAuftraegeRequest()
            inValue.Body = New GetLSAuftraegeRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSAuftraegeResponse = CType(Me,KundenRegServiceSoap).GetLSAuftraege(inValue)
            Return retVal.Body.GetLSAuftraegeResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSAusloesen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSAusloesen(ByVal request As GetLSAusloesenRequest) As GetLSAusloesenResponse Implements KundenRegServiceSoap.GetLSAusloesen
            Return MyBase.Channel.GetLSAusloesen(request)
        End Function
        
        ''' <summary>
        ''' Returns Ausloese elements, the type InsertLSAusloesen sends.
        ''' </summary>
        Public Function GetLSAusloesen(ByVal log As Login) As Ausloese()
            Dim inValue As GetLSAusloesenRequest = New GetLSAusloesenRequest()
            inValue.Body = New GetLSAusloesenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSAusloesenResponse = CType(Me,KundenRegServiceSoap).GetLSAusloesen(inValue)
            Return retVal.Body.GetLSAusloesenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSImportAZM.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSImportAZM(ByVal request As GetLSImportAZMRequest) As GetLSImportAZMResponse Implements KundenRegServiceSoap.GetLSImportAZM
            Return MyBase.Channel.GetLSImportAZM(request)
        End Function
        
        ''' <summary>
        ''' Returns AZMI elements, the type InsertLSImportAZM sends.
        ''' </summary>
        Public Function GetLSImportAZM(ByVal log As Login) As AZMI()
            Dim inValue As GetLSImportAZMRequest = New GetLSImportAZMRequest()
            inValue.Body = New GetLSImportAZMRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSImportAZMResponse = CType(Me,KundenRegServiceSoap).GetLSImportAZM(inValue)
            Return retVal.Body.GetLSImportAZMResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSBenutzer.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSBenutzer(ByVal request As GetLSBenutzerRequest) As GetLSBenutzerResponse Implements KundenRegServiceSoap.GetLSBenutzer
            Return MyBase.Channel.GetLSBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Returns LS-family Benutzer elements. UpdateLSBenutzer takes one of them,
        ''' InsertLSBenutzer an array, and GetLSAdmin returns a single Benutzer.
        ''' </summary>
        Public Function GetLSBenutzer(ByVal log As Login) As Benutzer()
            Dim inValue As GetLSBenutzerRequest = New GetLSBenutzerRequest()
            inValue.Body = New GetLSBenutzerRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSBenutzerResponse = CType(Me,KundenRegServiceSoap).GetLSBenutzer(inValue)
            Return retVal.Body.GetLSBenutzerResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSBSDaten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSBSDaten(ByVal request As GetLSBSDatenRequest) As GetLSBSDatenResponse Implements KundenRegServiceSoap.GetLSBSDaten
            Return MyBase.Channel.GetLSBSDaten(request)
        End Function
        
        ''' <summary>
        ''' Login-only read returning BSDaten elements for InsertLSBSDaten.
        ''' </summary>
        Public Function GetLSBSDaten(ByVal log As Login) As BSDaten()
            Dim inValue As GetLSBSDatenRequest = New GetLSBSDatenRequest()
            inValue.Body = New GetLSBSDatenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSBSDatenResponse = CType(Me,KundenRegServiceSoap).GetLSBSDaten(inValue)
            Return retVal.Body.GetLSBSDatenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSCheckliste.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSCheckliste(ByVal request As GetLSChecklisteRequest) As GetLSChecklisteResponse Implements KundenRegServiceSoap.GetLSCheckliste
            Return MyBase.Channel.GetLSCheckliste(request)
        End Function
        
        ''' <summary>
        ''' Returns Checkliste elements, kept apart from the Checklisten type read by the next
        ''' operation.
        ''' </summary>
        Public Function GetLSCheckliste(ByVal log As Login) As Checkliste()
            Dim inValue As GetLSChecklisteRequest = New GetLSChecklisteRequest()
            inValue.Body = New GetLSChecklisteRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSChecklisteResponse = CType(Me,KundenRegServiceSoap).GetLSCheckliste(inValue)
            Return retVal.Body.GetLSChecklisteResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSChecklisten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSChecklisten(ByVal request As GetLSChecklistenRequest) As GetLSChecklistenResponse Implements KundenRegServiceSoap.GetLSChecklisten
            Return MyBase.Channel.GetLSChecklisten(request)
        End Function
        
        ''' <summary>
        ''' Returns Checklisten elements, the type InsertLSChecklisten sends.
        ''' </summary>
        Public Function GetLSChecklisten(ByVal log As Login) As Checklisten()
            Dim inValue As GetLSChecklistenRequest = New GetLSChecklistenRequest()
            inValue.Body = New GetLSChecklistenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSChecklistenResponse = CType(Me,KundenRegServiceSoap).GetLSChecklisten(inValue)
            Return retVal.Body.GetLSChecklistenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSDay.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSDay(ByVal request As GetLSDayRequest) As GetLSDayResponse Implements KundenRegServiceSoap.GetLSDay
            Return MyBase.Channel.GetLSDay(request)
        End Function
        
        ''' <summary>
        ''' Returns Day elements. GetLSTage is the separate read for the Tag type.
        ''' </summary>
        Public Function GetLSDay(ByVal log As Login) As Day()
            Dim inValue As GetLSDayRequest = New GetLSDayRequest()
            inValue.Body = New GetLSDayRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSDayResponse = CType(Me,KundenRegServiceSoap).GetLSDay(inValue)
            Return retVal.Body.GetLSDayResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSEinstellungen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSEinstellungen(ByVal request As GetLSEinstellungenRequest) As GetLSEinstellungenResponse Implements KundenRegServiceSoap.GetLSEinstellungen
            Return MyBase.Channel.GetLSEinstellungen(request)
        End Function
        
        ''' <summary>
        ''' Returns LS-family Einstellungen elements, the type InsertLSEinstellungen and the
        ''' settings array of InsertLSBenutzerData accept.
        ''' </summary>
        Public Function GetLSEinstellungen(ByVal log As Login) As Einstellungen()
            Dim inValue As GetLSEinstellungenRequest = New GetLSEinstellungenRequest()
            inValue.Body = New GetLSEinstellungenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSEinstellungenResponse = CType(Me,KundenRegServiceSoap).GetLSEinstellungen(inValue)
            Return retVal.Body.GetLSEinstellungenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSFahrtkosten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSFahrtkosten(ByVal request As GetLSFahrtkostenRequest) As GetLSFahrtkostenResponse Implements KundenRegServiceSoap.GetLSFahrtkosten
            Return MyBase.Channel.GetLSFahrtkosten(request)
        End Function
        
        ''' <summary>
        ''' Login-only read returning Fahrtkosten elements for InsertLSFahrtkosten.
        ''' </summary>
        Public Function GetLSFahrtkosten(ByVal log As Login) As Fahrtkosten()
            Dim inValue As GetLSFahrtkostenRequest = New GetLSFahrtkostenRequest()
            inValue.Body = New GetLSFahrtkostenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSFahrtkostenResponse = CType(Me,KundenRegServiceSoap).GetLSFahrtkosten(inValue)
            Return retVal.Body.GetLSFahrtkostenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSFeiertage.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSFeiertage(ByVal request As GetLSFeiertageRequest) As GetLSFeiertageResponse Implements KundenRegServiceSoap.GetLSFeiertage
            Return MyBase.Channel.GetLSFeiertage(request)
        End Function
        
        ''' <summary>
        ''' Returns Feiertag elements, accepted by InsertLSFeiertage and as the first array of
        ''' InsertLSBenutzerData.
        ''' </summary>
        Public Function GetLSFeiertage(ByVal log As Login) As Feiertag()
            Dim inValue As GetLSFeiertageRequest = New GetLSFeiertageRequest()
            inValue.Body = New GetLSFeiertageRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSFeiertageResponse = CType(Me,KundenRegServiceSoap).GetLSFeiertage(inValue)
            Return retVal.Body.GetLSFeiertageResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSHaendler.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSHaendler(ByVal request As GetLSHaendlerRequest) As GetLSHaendlerResponse Implements KundenRegServiceSoap.GetLSHaendler
            Return MyBase.Channel.GetLSHaendler(request)
        End Function
        
        ''' <summary>
        ''' Returns Haendler elements, accepted by InsertLSHaendler and as the last array of
        ''' InsertLSBenutzerData.
        ''' </summary>
        Public Function GetLSHaendler(ByVal log As Login) As Haendler()
            Dim inValue As GetLSHaendlerRequest = New GetLSHaendlerRequest()
            inValue.Body = New GetLSHaendlerRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSHaendlerResponse = CType(Me,KundenRegServiceSoap).GetLSHaendler(inValue)
            Return retVal.Body.GetLSHaendlerResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSImportierteAuftragszeiten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSImportierteAuftragszeiten(ByVal request As GetLSImportierteAuftragszeitenRequest) As GetLSImportierteAuftragszeitenResponse Implements KundenRegServiceSoap.GetLSImportierteAuftragszeiten
            Return MyBase.Channel.GetLSImportierteAuftragszeiten(request)
        End Function
        
        ''' <summary>
        ''' Returns IAuftragsZeiten elements. The insert taking them is named
        ''' InsertLSImportierteArbeitszeiten.
        ''' </summary>
        Public Function GetLSImportierteAuftragszeiten(ByVal log As Login) As IAuftragsZeiten()
            Dim inValue As GetLSImportierteAuftragszeitenRequest = New GetLSImportierteAuftragszeitenRequest()
            inValue.Body = New GetLSImportierteAuftragszeitenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSImportierteAuftragszeitenResponse = CType(Me,KundenRegServiceSoap).GetLSImportierteAuftragszeiten(inValue)
            Return retVal.Body.GetLSImportierteAuftragszeitenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSImportWA.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSImportWA(ByVal request As GetLSImportWARequest) As GetLSImportWAResponse Implements KundenRegServiceSoap.GetLSImportWA
            Return MyBase.Channel.GetLSImportWA(request)
        End Function
        
        ''' <summary>
        ''' Returns Import_WochenAbweichung elements, the type InsertLSImportWA sends.
        ''' </summary>
        Public Function GetLSImportWA(ByVal log As Login) As Import_WochenAbweichung()
            Dim inValue As GetLSImportWARequest = New GetLSImportWARequest()
            inValue.Body = New GetLSImportWARequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSImportWAResponse = CType(Me,KundenRegServiceSoap).GetLSImportWA(inValue)
            Return retVal.Body.GetLSImportWAResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSImportTA.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSImportTA(ByVal request As GetLSImportTARequest) As GetLSImportTAResponse Implements KundenRegServiceSoap.GetLSImportTA
            Return MyBase.Channel.GetLSImportTA(request)
        End Function
        
        ''' <summary>
        ''' Returns Import_TagesAbweichung elements, the type InsertLSImportTA sends.
        ''' </summary>
        Public Function GetLSImportTA(ByVal log As Login) As Import_TagesAbweichung()
            Dim inValue As GetLSImportTARequest = New GetLSImportTARequest()
            inValue.Body = New GetLSImportTARequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSImportTAResponse = CType(Me,KundenRegServiceSoap).GetLSImportTA(inValue)
            Return retVal.Body.GetLSImportTAResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSKFZs, the only name in the KFZ group with a trailing
        ''' s.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSKFZs(ByVal request As GetLSKFZsRequest) As GetLSKFZsResponse Implements KundenRegServiceSoap.GetLSKFZs
            Return MyBase.Channel.GetLSKFZs(request)
        End Function
        
        ''' <summary>
        ''' Returns KFZ elements, accepted by InsertLSKFZ and InsertLSBenutzerData.
        ''' </summary>
        Public Function GetLSKFZs(ByVal log As Login) As KFZ()
            Dim inValue As GetLSKFZsRequest = New GetLSKFZsRequest()
            inValue.Body = New GetLSKFZsRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSKFZsResponse = CType(Me,KundenRegServiceSoap).GetLSKFZs(inValue)
            Return retVal.Body.GetLSKFZsResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSKontakte.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSKontakte(ByVal request As GetLSKontakteRequest) As GetLSKontakteResponse Implements KundenRegServiceSoap.GetLSKontakte
            Return MyBase.Channel.GetLSKontakte(request)
        End Function
        
        ''' <summary>
        ''' Login-only read returning Kontakt elements for InsertLSKontakte.
        ''' </summary>
        Public Function GetLSKontakte(ByVal log As Login) As Kontakt()
            Dim inValue As GetLSKontakteRequest = New GetLSKontakteRequest()
            inValue.Body = New GetLSKontakteRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSKontakteResponse = CType(Me,KundenRegServiceSoap).GetLSKontakte(inValue)
            Return retVal.Body.GetLSKontakteResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSKostenstellen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSKostenstellen(ByVal request As GetLSKostenstellenRequest) As GetLSKostenstellenResponse Implements KundenRegServiceSoap.GetLSKostenstellen
            Return MyBase.Channel.GetLSKostenstellen(request)
        End Function
        
        ''' <summary>
        ''' Returns Kostenstelle elements, accepted by InsertLSKostenstellen and
        ''' InsertLSBenutzerData.
        ''' </summary>
        Public Function GetLSKostenstellen(ByVal log As Login) As Kostenstelle()
            Dim inValue As GetLSKostenstellenRequest = New GetLSKostenstellenRequest()
            inValue.Body = New GetLSKostenstellenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSKostenstellenResponse = CType(Me,KundenRegServiceSoap).GetLSKostenstellen(inValue)
            Return retVal.Body.GetLSKostenstellenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSImportKost, the short name of the ImportKostenstelle
        ''' group.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSImportKost(ByVal request As GetLSImportKostRequest) As GetLSImportKostResponse Implements KundenRegServiceSoap.GetLSImportKost
            Return MyBase.Channel.GetLSImportKost(request)
        End Function
        
        ''' <summary>
        ''' Returns KoStI elements, the type InsertLSImportKostenstelle sends.
        ''' </summary>
        Public Function GetLSImportKost(ByVal log As Login) As KoStI()
            Dim inValue As GetLSImportKostRequest = New GetLSImportKostRequest()
            inValue.Body = New GetLSImportKostRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSImportKostResponse = CType(Me,KundenRegServiceSoap).GetLSImportKost(inValue)
            Return retVal.Body.GetLSImportKostResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSKunden.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSKunden(ByVal request As GetLSKundenRequest) As GetLSKundenResponse Implements KundenRegServiceSoap.GetLSKunden
            Return MyBase.Channel.GetLSKunden(request)
        End Function
        
        ''' <summary>
        ''' Returns LS-family Kunde elements for InsertLSKunden, not the Anwdaten type that
        ''' GetKunden returns.
        ''' </summary>
        Public Function GetLSKunden(ByVal log As Login) As Kunde()
            Dim inValue As GetLSKundenRequest = New GetLSKundenRequest()
            inValue.Body = New GetLSKundenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSKundenResponse = CType(Me,KundenRegServiceSoap).GetLSKunden(inValue)
            Return retVal.Body.GetLSKundenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSMaschinen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSMaschinen(ByVal request As GetLSMaschinenRequest) As GetLSMaschinenResponse Implements KundenRegServiceSoap.GetLSMaschinen
            Return MyBase.Channel.GetLSMaschinen(request)
        End Function
        
        ''' <summary>
        ''' Returns Maschine elements, accepted by InsertLSMaschinen and InsertLSBenutzerData.
        ''' </summary>
        Public Function GetLSMaschinen(ByVal log As Login) As Maschine()
            Dim inValue As GetLSMaschinenRequest = New GetLSMaschinenRequest()
            inValue.Body = New GetLSMaschinenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSMaschinenResponse = CType(Me,KundenRegServiceSoap).GetLSMaschinen(inValue)
            Return retVal.Body.GetLSMaschinenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSMessprotokolle.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSMessprotokolle(ByVal request As GetLSMessprotokolleRequest) As GetLSMessprotokolleResponse Implements KundenRegServiceSoap.GetLSMessprotokolle
            Return MyBase.Channel.GetLSMessprotokolle(request)
        End Function
        
        ''' <summary>
        ''' Login-only read returning Messprotokoll elements for InsertLSMessprotokolle.
        ''' </summary>
        Public Function GetLSMessprotokolle(ByVal log As Login) As Messprotokoll()
            Dim inValue As GetLSMessprotokolleRequest = New GetLSMessprotokolleRequest()
            inValue.Body = New GetLSMessprotokolleRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSMessprotokolleResponse = CType(Me,KundenRegServiceSoap).GetLSMessprotokolle(inValue)
            Return retVal.Body.GetLSMessprotokolleResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSMesswerte.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSMesswerte(ByVal request As GetLSMesswerteRequest) As GetLSMesswerteResponse Implements KundenRegServiceSoap.GetLSMesswerte
            Return MyBase.Channel.GetLSMesswerte(request)
        End Function
        
        ''' <summary>
        ''' Login-only read returning Messwerte elements for InsertLSMesswerte.
        ''' </summary>
        Public Function GetLSMesswerte(ByVal log As Login) As Messwerte()
            Dim inValue As GetLSMesswerteRequest = New GetLSMesswerteRequest()
            inValue.Body = New GetLSMesswerteRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSMesswerteResponse = CType(Me,KundenRegServiceSoap).GetLSMesswerte(inValue)
            Return retVal.Body.GetLSMesswerteResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSMGWS.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSMGWS(ByVal request As GetLSMGWSRequest) As GetLSMGWSResponse Implements KundenRegServiceSoap.GetLSMGWS
            Return MyBase.Channel.GetLSMGWS(request)
        End Function
        
        ''' <summary>
        ''' Login-only read returning MGWS elements for InsertLSMGWS.
        ''' </summary>
        Public Function GetLSMGWS(ByVal log As Login) As MGWS()
            Dim inValue As GetLSMGWSRequest = New GetLSMGWSRequest()
            inValue.Body = New GetLSMGWSRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSMGWSResponse = CType(Me,KundenRegServiceSoap).GetLSMGWS(inValue)
            Return retVal.Body.GetLSMGWSResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSMobileGeraete.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSMobileGeraete(ByVal request As GetLSMobileGeraeteRequest) As GetLSMobileGeraeteResponse Implements KundenRegServiceSoap.GetLSMobileGeraete
            Return MyBase.Channel.GetLSMobileGeraete(request)
        End Function
        
        ''' <summary>
        ''' Returns MobilesGe elements, the type InsertLSMobileGeraete sends.
        ''' </summary>
        Public Function GetLSMobileGeraete(ByVal log As Login) As MobilesGe()
            Dim inValue As GetLSMobileGeraeteRequest = New GetLSMobileGeraeteRequest()
            inValue.Body = New GetLSMobileGeraeteRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSMobileGeraeteResponse = CType(Me,KundenRegServiceSoap).GetLSMobileGeraete(inValue)
            Return retVal.Body.GetLSMobileGeraeteResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSMonate.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSMonate(ByVal request As GetLSMonateRequest) As GetLSMonateResponse Implements KundenRegServiceSoap.GetLSMonate
            Return MyBase.Channel.GetLSMonate(request)
        End Function
        
        ''' <summary>
        ''' Login-only read returning Monat elements for InsertLSMonate.
        ''' </summary>
        Public Function GetLSMonate(ByVal log As Login) As Monat()
            Dim inValue As GetLSMonateRequest = New GetLSMonateRequest()
            inValue.Body = New GetLSMonateRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSMonateResponse = CType(Me,KundenRegServiceSoap).GetLSMonate(inValue)
            Return retVal.Body.GetLSMonateResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSImportPersonal.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSImportPersonal(ByVal request As GetLSImportPersonalRequest) As GetLSImportPersonalResponse Implements KundenRegServiceSoap.GetLSImportPersonal
            Return MyBase.Channel.GetLSImportPersonal(request)
        End Function
        
        ''' <summary>
        ''' Returns PersI elements, the type InsertLSImportPersonal sends.
        ''' </summary>
        Public Function GetLSImportPersonal(ByVal log As Login) As PersI()
            Dim inValue As GetLSImportPersonalRequest = New GetLSImportPersonalRequest()
            inValue.Body = New GetLSImportPersonalRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSImportPersonalResponse = CType(Me,KundenRegServiceSoap).GetLSImportPersonal(inValue)
            Return retVal.Body.GetLSImportPersonalResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSProfile.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSProfile(ByVal request As GetLSProfileRequest) As GetLSProfileResponse Implements KundenRegServiceSoap.GetLSProfile
            Return MyBase.Channel.GetLSProfile(request)
        End Function
        
        ''' <summary>
        ''' Returns LS-family Profil elements, accepted by UpdateLSProfile, InsertLSProfile and
        ''' InsertLSBenutzerData, but not by UpdateProfil or DeleteProfil.
        ''' </summary>
        Public Function GetLSProfile(ByVal log As Login) As Profil()
            Dim inValue As GetLSProfileRequest = New GetLSProfileRequest()
            inValue.Body = New GetLSProfileRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSProfileResponse = CType(Me,KundenRegServiceSoap).GetLSProfile(inValue)
            Return retVal.Body.GetLSProfileResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSProjekte.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSProjekte(ByVal request As GetLSProjekteRequest) As GetLSProjekteResponse Implements KundenRegServiceSoap.GetLSProjekte
            Return MyBase.Channel.GetLSProjekte(request)
        End Function
        
        ''' <summary>
        ''' Login-only read returning Projekt elements for InsertLSProjekte.
        ''' </summary>
        Public Function GetLSProjekte(ByVal log As Login) As Projekt()
            Dim inValue As GetLSProjekteRequest = New GetLSProjekteRequest()
            inValue.Body = New GetLSProjekteRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSProjekteResponse = CType(Me,KundenRegServiceSoap).GetLSProjekte(inValue)
            Return retVal.Body.GetLSProjekteResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSTage.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSTage(ByVal request As GetLSTageRequest) As GetLSTageResponse Implements KundenRegServiceSoap.GetLSTage
            Return MyBase.Channel.GetLSTage(request)
        End Function
        
        ''' <summary>
        ''' Returns Tag elements, the type InsertLSTage sends.
        ''' </summary>
        Public Function GetLSTage(ByVal log As Login) As Tag()
            Dim inValue As GetLSTageRequest = New GetLSTageRequest()
            inValue.Body = New GetLSTageRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSTageResponse = CType(Me,KundenRegServiceSoap).GetLSTage(inValue)
            Return retVal.Body.GetLSTageResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSTagesAbweichungen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSTagesAbweichungen(ByVal request As GetLSTagesAbweichungenRequest) As GetLSTagesAbweichungenResponse Implements KundenRegServiceSoap.GetLSTagesAbweichungen
            Return MyBase.Channel.GetLSTagesAbweichungen(request)
        End Function
        
        ''' <summary>
        ''' Returns TagesAbweichung elements, the type InsertLSTagesAbweichungen sends.
        ''' </summary>
        Public Function GetLSTagesAbweichungen(ByVal log As Login) As TagesAbweichung()
            Dim inValue As GetLSTagesAbweichungenRequest = New GetLSTagesAbweichungenRequest()
            inValue.Body = New GetLSTagesAbweichungenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSTagesAbweichungenResponse = CType(Me,KundenRegServiceSoap).GetLSTagesAbweichungen(inValue)
            Return retVal.Body.GetLSTagesAbweichungenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSTerminarten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSTerminarten(ByVal request As GetLSTerminartenRequest) As GetLSTerminartenResponse Implements KundenRegServiceSoap.GetLSTerminarten
            Return MyBase.Channel.GetLSTerminarten(request)
        End Function
        
        ''' <summary>
        ''' Returns Terminart elements, accepted by InsertLSTerminarten and InsertLSBenutzerData.
        ''' </summary>
        Public Function GetLSTerminarten(ByVal log As Login) As Terminart()
            Dim inValue As GetLSTerminartenRequest = New GetLSTerminartenRequest()
            inValue.Body = New GetLSTerminartenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSTerminartenResponse = CType(Me,KundenRegServiceSoap).GetLSTerminarten(inValue)
            Return retVal.Body.GetLSTerminartenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSTextbausteine.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSTextbausteine(ByVal request As GetLSTextbausteineRequest) As GetLSTextbausteineResponse Implements KundenRegServiceSoap.GetLSTextbausteine
            Return MyBase.Channel.GetLSTextbausteine(request)
        End Function
        
        ''' <summary>
        ''' Login-only read returning Textbaustein elements for InsertLSTextbausteine.
        ''' </summary>
        Public Function GetLSTextbausteine(ByVal log As Login) As Textbaustein()
            Dim inValue As GetLSTextbausteineRequest = New GetLSTextbausteineRequest()
            inValue.Body = New GetLSTextbausteineRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSTextbausteineResponse = CType(Me,KundenRegServiceSoap).GetLSTextbausteine(inValue)
            Return retVal.Body.GetLSTextbausteineResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSUeberstunden.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSUeberstunden(ByVal request As GetLSUeberstundenRequest) As GetLSUeberstundenResponse Implements KundenRegServiceSoap.GetLSUeberstunden
            Return MyBase.Channel.GetLSUeberstunden(request)
        End Function
        
        ''' <summary>
        ''' Returns UeberStunden elements, the type InsertLSUeberstunden sends.
        ''' </summary>
        Public Function GetLSUeberstunden(ByVal log As Login) As UeberStunden()
            Dim inValue As GetLSUeberstundenRequest = New GetLSUeberstundenRequest()
            inValue.Body = New GetLSUeberstundenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSUeberstundenResponse = CType(Me,KundenRegServiceSoap).GetLSUeberstunden(inValue)
            Return retVal.Body.GetLSUeberstundenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSVorlagen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSVorlagen(ByVal request As GetLSVorlagenRequest) As GetLSVorlagenResponse Implements KundenRegServiceSoap.GetLSVorlagen
            Return MyBase.Channel.GetLSVorlagen(request)
        End Function
        
        ''' <summary>
        ''' Login-only read returning Vorlage elements for InsertLSVorlagen.
        ''' </summary>
        Public Function GetLSVorlagen(ByVal log As Login) As Vorlage()
            Dim inValue As GetLSVorlagenRequest = New GetLSVorlagenRequest()
            inValue.Body = New GetLSVorlagenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSVorlagenResponse = CType(Me,KundenRegServiceSoap).GetLSVorlagen(inValue)
            Return retVal.Body.GetLSVorlagenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSWochenAbweichungen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSWochenAbweichungen(ByVal request As GetLSWochenAbweichungenRequest) As GetLSWochenAbweichungenResponse Implements KundenRegServiceSoap.GetLSWochenAbweichungen
            Return MyBase.Channel.GetLSWochenAbweichungen(request)
        End Function
        
        ''' <summary>
        ''' Returns WochenAbweichung elements, the type InsertLSWochenAbweichungen sends.
        ''' </summary>
        Public Function GetLSWochenAbweichungen(ByVal log As Login) As WochenAbweichung()
            Dim inValue As GetLSWochenAbweichungenRequest = New GetLSWochenAbweichungenRequest()
            inValue.Body = New GetLSWochenAbweichungenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSWochenAbweichungenResponse = CType(Me,KundenRegServiceSoap).GetLSWochenAbweichungen(inValue)
            Return retVal.Body.GetLSWochenAbweichungenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSExportZeiten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSExportZeiten(ByVal request As GetLSExportZeitenRequest) As GetLSExportZeitenResponse Implements KundenRegServiceSoap.GetLSExportZeiten
            Return MyBase.Channel.GetLSExportZeiten(request)
        End Function
        
        ''' <summary>
        ''' Returns ZeitE elements, the type InsertLSExportZeiten sends.
        ''' </summary>
        Public Function GetLSExportZeiten(ByVal log As Login) As ZeitE()
            Dim inValue As GetLSExportZeitenRequest = New GetLSExportZeitenRequest()
            inValue.Body = New GetLSExportZeitenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSExportZeitenResponse = CType(Me,KundenRegServiceSoap).GetLSExportZeiten(inValue)
            Return retVal.Body.GetLSExportZeitenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSImportZeiten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSImportZeiten(ByVal request As GetLSImportZeitenRequest) As GetLSImportZeitenResponse Implements KundenRegServiceSoap.GetLSImportZeiten
            Return MyBase.Channel.GetLSImportZeiten(request)
        End Function
        
        ''' <summary>
        ''' Returns ZeitI elements, the type InsertLSImportZeiten sends.
        ''' </summary>
        Public Function GetLSImportZeiten(ByVal log As Login) As ZeitI()
            Dim inValue As GetLSImportZeitenRequest = New GetLSImportZeitenRequest()
            inValue.Body = New GetLSImportZeitenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSImportZeitenResponse = CType(Me,KundenRegServiceSoap).GetLSImportZeiten(inValue)
            Return retVal.Body.GetLSImportZeitenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSZulagen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSZulagen(ByVal request As GetLSZulagenRequest) As GetLSZulagenResponse Implements KundenRegServiceSoap.GetLSZulagen
            Return MyBase.Channel.GetLSZulagen(request)
        End Function
        
        ''' <summary>
        ''' Returns Zulage elements, accepted by InsertLSZulagen and InsertLSBenutzerData.
        ''' </summary>
        Public Function GetLSZulagen(ByVal log As Login) As Zulage()
            Dim inValue As GetLSZulagenRequest = New GetLSZulagenRequest()
            inValue.Body = New GetLSZulagenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSZulagenResponse = CType(Me,KundenRegServiceSoap).GetLSZulagen(inValue)
            Return retVal.Body.GetLSZulagenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetLSAdmin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetLSAdmin(ByVal request As GetLSAdminRequest) As GetLSAdminResponse Implements KundenRegServiceSoap.GetLSAdmin
            Return MyBase.Channel.GetLSAdmin(request)
        End Function
        
        ''' <summary>
        ''' One of the few reads that returns a single object: the result is one Benutzer, not an
        ''' array, so a caller can test it directly for Nothing.
        ''' </summary>
        Public Function GetLSAdmin(ByVal log As Login) As Benutzer
            Dim inValue As GetLSAdminRequest = New GetLSAdminRequest()
            inValue.Body = New GetLSAdminRequestBody()
            inValue.Body.log = log
            Dim retVal As GetLSAdminResponse = CType(Me,KundenRegServiceSoap).GetLSAdmin(inValue)
            Return retVal.Body.GetLSAdminResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for GetAdressgruppen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_GetAdressgruppen(ByVal request As GetAdressgruppenRequest) As GetAdressgruppenResponse Implements KundenRegServiceSoap.GetAdressgruppen
            Return MyBase.Channel.GetAdressgruppen(request)
        End Function
        
        ''' <summary>
        ''' Returns RA-family RAAdressgruppe elements. Each one fits UpdateAdressgruppe,
        ''' InsertAdressgruppe and DeleteAdressgruppen, all of which take a single element.
        ''' </summary>
        Public Function GetAdressgruppen(ByVal log As Login) As RAAdressgruppe()
            Dim inValue As GetAdressgruppenRequest = New GetAdressgruppenRequest()
            inValue.Body = New GetAdressgruppenRequestBody()
            inValue.Body.log = log
            Dim retVal As GetAdressgruppenResponse = CType(Me,KundenRegServiceSoap).GetAdressgruppen(inValue)
            Return retVal.Body.GetAdressgruppenResult
        End Function
        
        ''' <summary>
        ''' Prefixed contract member for UpdateKundenDaten, reached only through the interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_UpdateKundenDaten(ByVal request As UpdateKundenDatenRequest) As UpdateKundenDatenResponse Implements KundenRegServiceSoap.UpdateKundenDaten
            Return MyBase.Channel.UpdateKundenDaten(request)
        End Function
        
        ''' <summary>
        ''' The only wrapper in this class whose request carries no Login; the body holds the
        ''' Anwdaten alone. Anything the service needs besides aw has to come from that object or
        ''' from the binding.
        ''' </summary>
        Public Sub UpdateKundenDaten(ByVal aw As Anwdaten)
            Dim inValue As UpdateKundenDatenRequest = New UpdateKundenDatenRequest()
            inValue.Body = New UpdateKundenDatenRequestBody()
            inValue.Body.aw = aw
            Dim retVal As UpdateKundenDatenResponse = CType(Me,KundenRegServiceSoap).UpdateKundenDaten(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member, overloaded with the wrapper that takes a Login and a String.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateLSBenutzerPW(ByVal request As UpdateLSBenutzerPWRequest) As UpdateLSBenutzerPWResponse Implements KundenRegServiceSoap.UpdateLSBenutzerPW
            Return MyBase.Channel.UpdateLSBenutzerPW(request)
        End Function
        
        ''' <summary>
        ''' Sends a new pw for the Login. The wrapper does not check the string, so Nothing or an
        ''' empty value is sent as passed.
        ''' </summary>
        Public Sub UpdateLSBenutzerPW(ByVal log As Login, ByVal pw As String)
            Dim inValue As UpdateLSBenutzerPWRequest = New UpdateLSBenutzerPWRequest()
            inValue.Body = New UpdateLSBenutzerPWRequestBody()
            inValue.Body.log = log
            ' pw sits in the message body as a plain String next to the Login. Whether it is
            ' encrypted on the wire depends only on the security mode of the binding chosen
            ' through the constructors.
            inValue.Body.pw = pw
            Dim retVal As UpdateLSBenutzerPWResponse = CType(Me,KundenRegServiceSoap).UpdateLSBenutzerPW(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for UpdateKunde.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateKunde(ByVal request As UpdateKundeRequest) As UpdateKundeResponse Implements KundenRegServiceSoap.UpdateKunde
            Return MyBase.Channel.UpdateKunde(request)
        End Function
        
        ''' <summary>
        ''' Sends one Anwdaten together with a Login. UpdateKundenDaten sends an Anwdaten without a
        ''' Login, and UpdateKunden sends an array, so three operations accept this type for
        ''' updates.
        ''' </summary>
        Public Sub UpdateKunde(ByVal log As Login, ByVal kunde As Anwdaten)
            Dim inValue As UpdateKundeRequest = New UpdateKundeRequest()
            inValue.Body = New UpdateKundeRequestBody()
            inValue.Body.log = log
            inValue.Body.kunde = kunde
            Dim retVal As UpdateKundeResponse = CType(Me,KundenRegServiceSoap).UpdateKunde(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for UpdateLSProfile.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateLSProfile(ByVal request As UpdateLSProfileRequest) As UpdateLSProfileResponse Implements KundenRegServiceSoap.UpdateLSProfile
            Return MyBase.Channel.UpdateLSProfile(request)
        End Function
        
        ''' <summary>
        ''' Sends an array of LS-family Profil records in one request, unlike UpdateProfil, which
        ''' takes a single RAProfil.
        ''' </summary>
        Public Sub UpdateLSProfile(ByVal log As Login, ByVal lP() As Profil)
            Dim inValue As UpdateLSProfileRequest = New UpdateLSProfileRequest()
            inValue.Body = New UpdateLSProfileRequestBody()
            inValue.Body.log = log
            inValue.Body.lP = lP
            Dim retVal As UpdateLSProfileResponse = CType(Me,KundenRegServiceSoap).UpdateLSProfile(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for UpdateProfil.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateProfil(ByVal request As UpdateProfilRequest) As UpdateProfilResponse Implements KundenRegServiceSoap.UpdateProfil
            Return MyBase.Channel.UpdateProfil(request)
        End Function
        
        ''' <summary>
        ''' Updates one RAProfil per call, so changing several RA profiles means one round trip
        ''' each.
        ''' </summary>
        Public Sub UpdateProfil(ByVal log As Login, ByVal profil As RAProfil)
            Dim inValue As UpdateProfilRequest = New UpdateProfilRequest()
            inValue.Body = New UpdateProfilRequestBody()
            inValue.Body.log = log
            inValue.Body.profil = profil
            Dim retVal As UpdateProfilResponse = CType(Me,KundenRegServiceSoap).UpdateProfil(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for UpdateBenutzer.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateBenutzer(ByVal request As UpdateBenutzerRequest) As UpdateBenutzerResponse Implements KundenRegServiceSoap.UpdateBenutzer
            Return MyBase.Channel.UpdateBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Sends one RA-family RABenutzer. The LS-family Benutzer goes through UpdateLSBenutzer
        ''' instead.
        ''' </summary>
        Public Sub UpdateBenutzer(ByVal log As Login, ByVal ben As RABenutzer)
            Dim inValue As UpdateBenutzerRequest = New UpdateBenutzerRequest()
            inValue.Body = New UpdateBenutzerRequestBody()
            inValue.Body.log = log
            inValue.Body.ben = ben
            Dim retVal As UpdateBenutzerResponse = CType(Me,KundenRegServiceSoap).UpdateBenutzer(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for UpdateEinstellungen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateEinstellungen(ByVal request As UpdateEinstellungenRequest) As UpdateEinstellungenResponse Implements KundenRegServiceSoap.UpdateEinstellungen
            Return MyBase.Channel.UpdateEinstellungen(request)
        End Function
        
        ''' <summary>
        ''' Sends one RAEinstellung, the element type returned by GetEinstellungen.
        ''' </summary>
        Public Sub UpdateEinstellungen(ByVal log As Login, ByVal einst As RAEinstellung)
            Dim inValue As UpdateEinstellungenRequest = New UpdateEinstellungenRequest()
            inValue.Body = New UpdateEinstellungenRequestBody()
            inValue.Body.log = log
            inValue.Body.einst = einst
            Dim retVal As UpdateEinstellungenResponse = CType(Me,KundenRegServiceSoap).UpdateEinstellungen(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for UpdateNotiz.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateNotiz(ByVal request As UpdateNotizRequest) As UpdateNotizResponse Implements KundenRegServiceSoap.UpdateNotiz
            Return MyBase.Channel.UpdateNotiz(request)
        End Function
        
        ''' <summary>
        ''' Takes a Notiz array, declared with the parentheses on the type rather than on the
        ''' parameter name, which means the same thing in VB. DeleteNotiz, by contrast, takes one
        ''' element.
        ''' </summary>
        Public Sub UpdateNotiz(ByVal log As Login, ByVal notiz As Notiz())
            Dim inValue As UpdateNotizRequest = New UpdateNotizRequest()
            inValue.Body = New UpdateNotizRequestBody()
            inValue.Body.log = log
            inValue.Body.notiz = notiz
            Dim retVal As UpdateNotizResponse = CType(Me,KundenRegServiceSoap).UpdateNotiz(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for UpdateHistorie.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateHistorie(ByVal request As UpdateHistorieRequest) As UpdateHistorieResponse Implements KundenRegServiceSoap.UpdateHistorie
            Return MyBase.Channel.UpdateHistorie(request)
        End Function
        
        ''' <summary>
        ''' Sends an UpdateHis array. InsertUpdateHistorie takes a single UpdateHis and returns an
        ''' Integer, whereas this Sub returns nothing.
        ''' </summary>
        Public Sub UpdateHistorie(ByVal log As Login, ByVal uh() As UpdateHis)
            Dim inValue As UpdateHistorieRequest = New UpdateHistorieRequest()
            inValue.Body = New UpdateHistorieRequestBody()
            inValue.Body.log = log
            inValue.Body.uh = uh
            Dim retVal As UpdateHistorieResponse = CType(Me,KundenRegServiceSoap).UpdateHistorie(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for UpdateLSBenutzer.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateLSBenutzer(ByVal request As UpdateLSBenutzerRequest) As UpdateLSBenutzerResponse Implements KundenRegServiceSoap.UpdateLSBenutzer
            Return MyBase.Channel.UpdateLSBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Sends one LS-family Benutzer, the type GetLSBenutzer and GetLSAdmin return.
        ''' </summary>
        Public Sub UpdateLSBenutzer(ByVal log As Login, ByVal b As Benutzer)
            Dim inValue As UpdateLSBenutzerRequest = New UpdateLSBenutzerRequest()
            inValue.Body = New UpdateLSBenutzerRequestBody()
            inValue.Body.log = log
            inValue.Body.b = b
            Dim retVal As UpdateLSBenutzerResponse = CType(Me,KundenRegServiceSoap).UpdateLSBenutzer(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for UpdateAdressgruppe, singular, unlike DeleteAdressgruppen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateAdressgruppe(ByVal request As UpdateAdressgruppeRequest) As UpdateAdressgruppeResponse Implements KundenRegServiceSoap.UpdateAdressgruppe
            Return MyBase.Channel.UpdateAdressgruppe(request)
        End Function
        
        ''' <summary>
        ''' Sends one RAAdressgruppe with the Login; note the singular name, while the delete for
        ''' the same type is DeleteAdressgruppen.
        ''' </summary>
        Public Sub UpdateAdressgruppe(ByVal log As Login, ByVal ag As RAAdressgruppe)
            Dim inValue As UpdateAdressgruppeRequest = New UpdateAdressgruppeRequest()
            inValue.Body = New UpdateAdressgruppeRequestBody()
            inValue.Body.log = log
            inValue.Body.ag = ag
            Dim retVal As UpdateAdressgruppeResponse = CType(Me,KundenRegServiceSoap).UpdateAdressgruppe(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for UpdateKunden.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateKunden(ByVal request As UpdateKundenRequest) As UpdateKundenResponse Implements KundenRegServiceSoap.UpdateKunden
            Return MyBase.Channel.UpdateKunden(request)
        End Function
        
        ''' <summary>
        ''' Array form of UpdateKunde: all Anwdaten records go in one request, so a fault affects
        ''' the whole call from the client's view.
        ''' </summary>
        Public Sub UpdateKunden(ByVal log As Login, ByVal lKunde() As Anwdaten)
            Dim inValue As UpdateKundenRequest = New UpdateKundenRequest()
            inValue.Body = New UpdateKundenRequestBody()
            inValue.Body.log = log
            inValue.Body.lKunde = lKunde
            Dim retVal As UpdateKundenResponse = CType(Me,KundenRegServiceSoap).UpdateKunden(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertUpdateHistorie, the only insert besides InsertProfil
        ''' whose response carries a result.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertUpdateHistorie(ByVal request As InsertUpdateHistorieRequest) As InsertUpdateHistorieResponse Implements KundenRegServiceSoap.InsertUpdateHistorie
            Return MyBase.Channel.InsertUpdateHistorie(request)
        End Function
        
        ''' <summary>
        ''' Sends one UpdateHis and returns the Integer found in the response. The wrapper neither
        ''' interprets that value nor checks it.
        ''' </summary>
        Public Function InsertUpdateHistorie(ByVal log As Login, ByVal uh As UpdateHis) As Integer
            Dim inValue As InsertUpdateHistorieRequest = New InsertUpdateHistorieRequest()
            inValue.Body = New InsertUpdateHistorieRequestBody()
            inValue.Body.log = log
            inValue.Body.uh = uh
            Dim retVal As InsertUpdateHistorieResponse = CType(Me,KundenRegServiceSoap).InsertUpdateHistorie(inValue)
            ' The Integer comes straight from the response Body; a missing Body raises
            ' NullReferenceException here rather than returning zero.
            Return retVal.Body.InsertUpdateHistorieResult
        End Function
        
        ''' <summary>
        ''' Bare-name contract member for InsertKunde.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertKunde(ByVal request As InsertKundeRequest) As InsertKundeResponse Implements KundenRegServiceSoap.InsertKunde
            Return MyBase.Channel.InsertKunde(request)
        End Function
        
        ''' <summary>
        ''' Sends one Anwdaten with a Login and returns nothing, unlike InsertProfil and
        ''' InsertUpdateHistorie, which hand back an Integer.
        ''' </summary>
        Public Sub InsertKunde(ByVal log As Login, ByVal kunde As Anwdaten)
            Dim inValue As InsertKundeRequest = New InsertKundeRequest()
            inValue.Body = New InsertKundeRequestBody()
            inValue.Body.log = log
            inValue.Body.kunde = kunde
            Dim retVal As InsertKundeResponse = CType(Me,KundenRegServiceSoap).InsertKunde(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSBenutzerData, whose request carries the largest
        ''' body in this class.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSBenutzerData(ByVal request As InsertLSBenutzerDataRequest) As InsertLSBenutzerDataResponse Implements KundenRegServiceSoap.InsertLSBenutzerData
            Return MyBase.Channel.InsertLSBenutzerData(request)
        End Function
        
        ''' <summary>
        ''' Sends one Benutzer plus twelve further values in a single request: eleven arrays
        ''' (Feiertag, Kostenstelle, Einstellungen, Profil, Adressgruppen, Maschine, Terminart,
        ''' Zulage, Anfahrt, KFZ, Haendler) and one Arbeitszeitmodell. Every argument is assigned
        ''' without a check, so Nothing for any of them reaches the body as Nothing.
        ''' </summary>
        Public Sub InsertLSBenutzerData(ByVal log As Login, ByVal ben As Benutzer, ByVal lF() As Feiertag, ByVal az As Arbeitszeitmodell, ByVal lK() As Kostenstelle, ByVal lEinst() As Einstellungen, ByVal lP() As Profil, ByVal lAG() As Adressgruppen, ByVal lM() As Maschine, ByVal lT() As Terminart, ByVal lZ() As Zulage, ByVal lA() As Anfahrt, ByVal lKFZ() As KFZ, ByVal lH() As Haendler)
            Dim inValue As InsertLSBenutzerDataRequest = New InsertLSBenutzerDataRequest()
            inValue.Body = New InsertLSBenutzerDataRequestBody()
            inValue.Body.log = log
            inValue.Body.ben = ben
            inValue.Body.lF = lF
            ' az is a single Arbeitszeitmodell, not an array, unlike InsertLSArbeitszeitmodelle,
            ' which sends several.
            inValue.Body.az = az
            inValue.Body.lK = lK
            inValue.Body.lEinst = lEinst
            inValue.Body.lP = lP
            inValue.Body.lAG = lAG
            inValue.Body.lM = lM
            inValue.Body.lT = lT
            inValue.Body.lZ = lZ
            inValue.Body.lA = lA
            inValue.Body.lKFZ = lKFZ
            inValue.Body.lH = lH
            ' All fourteen body fields, the Login included, go out in one message and one round
            ' trip; a fault ends the whole call on the client side.
            Dim retVal As InsertLSBenutzerDataResponse = CType(Me,KundenRegServiceSoap).InsertLSBenutzerData(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertBenutzer.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertBenutzer(ByVal request As InsertBenutzerRequest) As InsertBenutzerResponse Implements KundenRegServiceSoap.InsertBenutzer
            Return MyBase.Channel.InsertBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Sends one RA-family RABenutzer. LS-family Benutzer records go through InsertLSBenutzer
        ''' or InsertLSBenutzerData.
        ''' </summary>
        Public Sub InsertBenutzer(ByVal log As Login, ByVal ben As RABenutzer)
            Dim inValue As InsertBenutzerRequest = New InsertBenutzerRequest()
            inValue.Body = New InsertBenutzerRequestBody()
            inValue.Body.log = log
            inValue.Body.ben = ben
            Dim retVal As InsertBenutzerResponse = CType(Me,KundenRegServiceSoap).InsertBenutzer(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertProfil.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertProfil(ByVal request As InsertProfilRequest) As InsertProfilResponse Implements KundenRegServiceSoap.InsertProfil
            Return MyBase.Channel.InsertProfil(request)
        End Function
        
        ''' <summary>
        ''' Sends one RAProfil and returns the Integer carried in InsertProfilResult. The value is
        ''' passed on untouched, so its meaning is defined by the service.
        ''' </summary>
        Public Function InsertProfil(ByVal log As Login, ByVal profil As RAProfil) As Integer
            Dim inValue As InsertProfilRequest = New InsertProfilRequest()
            inValue.Body = New InsertProfilRequestBody()
            inValue.Body.log = log
            inValue.Body.profil = profil
            Dim retVal As InsertProfilResponse = CType(Me,KundenRegServiceSoap).InsertProfil(inValue)
            ' Reads the Integer result without a Body check, the same way InsertUpdateHistorie
            ' does.
            Return retVal.Body.InsertProfilResult
        End Function
        
        ''' <summary>
        ''' Bare-name contract member for InsertNotiz.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertNotiz(ByVal request As InsertNotizRequest) As InsertNotizResponse Implements KundenRegServiceSoap.InsertNotiz
            Return MyBase.Channel.InsertNotiz(request)
        End Function
        
        ''' <summary>
        ''' Sends a Notiz array in one request, matching the array form of UpdateNotiz.
        ''' </summary>
        Public Sub InsertNotiz(ByVal log As Login, ByVal notiz() As Notiz)
            Dim inValue As InsertNotizRequest = New InsertNotizRequest()
            inValue.Body = New InsertNotizRequestBody()
            inValue.Body.log = log
            inValue.Body.notiz = notiz
            Dim retVal As InsertNotizResponse = CType(Me,KundenRegServiceSoap).InsertNotiz(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertAdressgruppe.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertAdressgruppe(ByVal request As InsertAdressgruppeRequest) As InsertAdressgruppeResponse Implements KundenRegServiceSoap.InsertAdressgruppe
            Return MyBase.Channel.InsertAdressgruppe(request)
        End Function
        
        ''' <summary>
        ''' Sends one RAAdressgruppe. The LS-family Adressgruppen type has its own array insert,
        ''' InsertLSAdressgruppen.
        ''' </summary>
        Public Sub InsertAdressgruppe(ByVal log As Login, ByVal ag As RAAdressgruppe)
            Dim inValue As InsertAdressgruppeRequest = New InsertAdressgruppeRequest()
            inValue.Body = New InsertAdressgruppeRequestBody()
            inValue.Body.log = log
            inValue.Body.ag = ag
            Dim retVal As InsertAdressgruppeResponse = CType(Me,KundenRegServiceSoap).InsertAdressgruppe(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSAdressen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSAdressen(ByVal request As InsertLSAdressenRequest) As InsertLSAdressenResponse Implements KundenRegServiceSoap.InsertLSAdressen
            Return MyBase.Channel.InsertLSAdressen(request)
        End Function
        
        ''' <summary>
        ''' Sends an Adresse array, the type GetLSAdressen returns. Nothing or an empty array is
        ''' passed through without a check, as in every InsertLS wrapper below.
        ''' </summary>
        Public Sub InsertLSAdressen(ByVal log As Login, ByVal lA() As Adresse)
            Dim inValue As InsertLSAdressenRequest = New InsertLSAdressenRequest()
            inValue.Body = New InsertLSAdressenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSAdressenResponse = CType(Me,KundenRegServiceSoap).InsertLSAdressen(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSAdressgruppen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSAdressgruppen(ByVal request As InsertLSAdressgruppenRequest) As InsertLSAdressgruppenResponse Implements KundenRegServiceSoap.InsertLSAdressgruppen
            Return MyBase.Channel.InsertLSAdressgruppen(request)
        End Function
        
        ''' <summary>
        ''' Sends an Adressgruppen array. The parameter is named lA like most LS inserts, whatever
        ''' its element type.
        ''' </summary>
        Public Sub InsertLSAdressgruppen(ByVal log As Login, ByVal lA() As Adressgruppen)
            Dim inValue As InsertLSAdressgruppenRequest = New InsertLSAdressgruppenRequest()
            inValue.Body = New InsertLSAdressgruppenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSAdressgruppenResponse = CType(Me,KundenRegServiceSoap).InsertLSAdressgruppen(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSAnfahrten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSAnfahrten(ByVal request As InsertLSAnfahrtenRequest) As InsertLSAnfahrtenResponse Implements KundenRegServiceSoap.InsertLSAnfahrten
            Return MyBase.Channel.InsertLSAnfahrten(request)
        End Function
        
        ''' <summary>
        ''' Sends an Anfahrt array, the same type InsertLSBenutzerData also carries.
        ''' </summary>
        Public Sub InsertLSAnfahrten(ByVal log As Login, ByVal lA() As Anfahrt)
            Dim inValue As InsertLSAnfahrtenRequest = New InsertLSAnfahrtenRequest()
            inValue.Body = New InsertLSAnfahrtenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSAnfahrtenResponse = CType(Me,KundenRegServiceSoap).InsertLSAnfahrten(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSArbeitszeitmodelle, plural unlike its read and
        ''' delete.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSArbeitszeitmodelle(ByVal request As InsertLSArbeitszeitmodelleRequest) As InsertLSArbeitszeitmodelleResponse Implements KundenRegServiceSoap.InsertLSArbeitszeitmodelle
            Return MyBase.Channel.InsertLSArbeitszeitmodelle(request)
        End Function
        
        ''' <summary>
        ''' Sends several Arbeitszeitmodell records at once, where InsertLSBenutzerData accepts only
        ''' one.
        ''' </summary>
        Public Sub InsertLSArbeitszeitmodelle(ByVal log As Login, ByVal lA() As Arbeitszeitmodell)
            Dim inValue As InsertLSArbeitszeitmodelleRequest = New InsertLSArbeitszeitmodelleRequest()
            inValue.Body = New InsertLSArbeitszeitmodelleRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSArbeitszeitmodelleResponse = CType(Me,KundenRegServiceSoap).InsertLSArbeitszeitmodelle(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSArtikel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSArtikel(ByVal request As InsertLSArtikelRequest) As InsertLSArtikelResponse Implements KundenRegServiceSoap.InsertLSArtikel
            Return MyBase.Channel.InsertLSArtikel(request)
        End Function
        
        ''' <summary>
        ''' Sends an Artikel array, the type GetLSArtikel returns.
        ''' </summary>
        Public Sub InsertLSArtikel(ByVal log As Login, ByVal lA() As Artikel)
            Dim inValue As InsertLSArtikelRequest = New InsertLSArtikelRequest()
            inValue.Body = New InsertLSArtikelRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSArtikelResponse = CType(Me,KundenRegServiceSoap).InsertLSArtikel(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSAuftragsartikel, spelled with a lower-case a.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSAuftragsartikel(ByVal request As InsertLSAuftragsartikelRequest) As InsertLSAuftragsartikelResponse Implements KundenRegServiceSoap.InsertLSAuftragsartikel
            Return MyBase.Channel.InsertLSAuftragsartikel(request)
        End Function
        
        ''' <summary>
        ''' Sends an ArtikelBestell array, the type GetLSAuftragsArtikel returns.
        ''' </summary>
        Public Sub InsertLSAuftragsartikel(ByVal log As Login, ByVal lA() As ArtikelBestell)
            Dim inValue As InsertLSAuftragsartikelRequest = New InsertLSAuftragsartikelRequest()
            inValue.Body = New InsertLSAuftragsartikelRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSAuftragsartikelResponse = CType(Me,KundenRegServiceSoap).InsertLSAuftragsartikel(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSAufgaben.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSAufgaben(ByVal request As InsertLSAufgabenRequest) As InsertLSAufgabenResponse Implements KundenRegServiceSoap.InsertLSAufgaben
            Return MyBase.Channel.InsertLSAufgaben(request)
        End Function
        
        ''' <summary>
        ''' Sends an Aufgabe array, the type GetLSAufgaben returns.
        ''' </summary>
        Public Sub InsertLSAufgaben(ByVal log As Login, ByVal lA() As Aufgabe)
            Dim inValue As InsertLSAufgabenRequest = New InsertLSAufgabenRequest()
            inValue.Body = New InsertLSAufgabenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSAufgabenResponse = CType(Me,KundenRegServiceSoap).InsertLSAufgaben(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSAuftraege.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSAuftraege(ByVal request As InsertLSAuftraegeRequest) As InsertLSAuftraegeResponse Implements KundenRegServiceSoap.InsertLSAuftraege
            Return MyBase.Channel.InsertLSAuftraege(request)
        End Function
        
        ''' <summary>
        ''' Sends an AuftragL array, the type GetLSAuftraege returns.
        ''' </summary>
        Public Sub InsertLSAuftraege(ByVal log As Login, ByVal lA() As AuftragL)
            Dim inValue As InsertLSAuftraegeRequest = New InsertLSAuftraegeRequest()
            inValue.Body = New InsertLSAuftraegeRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSAuftraegeResponse = CType(Me,KundenRegServiceSoap).InsertLSAuftraege(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSAusloesen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSAusloesen(ByVal request As InsertLSAusloesenRequest) As InsertLSAusloesenResponse Implements KundenRegServiceSoap.InsertLSAusloesen
            Return MyBase.Channel.InsertLSAusloesen(request)
        End Function
        
        ''' <summary>
        ''' Sends an Ausloese array, the type GetLSAusloesen returns.
        ''' </summary>
        Public Sub InsertLSAusloesen(ByVal log As Login, ByVal lA() As Ausloese)
            Dim inValue As InsertLSAusloesenRequest = New InsertLSAusloesenRequest()
            inValue.Body = New InsertLSAusloesenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSAusloesenResponse = CType(Me,KundenRegServiceSoap).InsertLSAusloesen(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSImportAZM.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSImportAZM(ByVal request As InsertLSImportAZMRequest) As InsertLSImportAZMResponse Implements KundenRegServiceSoap.InsertLSImportAZM
            Return MyBase.Channel.InsertLSImportAZM(request)
        End Function
        
        ''' <summary>
        ''' Sends an AZMI array, the type GetLSImportAZM returns.
        ''' </summary>
        Public Sub InsertLSImportAZM(ByVal log As Login, ByVal lA() As AZMI)
            Dim inValue As InsertLSImportAZMRequest = New InsertLSImportAZMRequest()
            inValue.Body = New InsertLSImportAZMRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSImportAZMResponse = CType(Me,KundenRegServiceSoap).InsertLSImportAZM(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSBenutzer.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSBenutzer(ByVal request As InsertLSBenutzerRequest) As InsertLSBenutzerResponse Implements KundenRegServiceSoap.InsertLSBenutzer
            Return MyBase.Channel.InsertLSBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Sends a Benutzer array on its own, without the related lists that InsertLSBenutzerData
        ''' bundles in.
        ''' </summary>
        Public Sub InsertLSBenutzer(ByVal log As Login, ByVal lA() As Benutzer)
            Dim inValue As InsertLSBenutzerRequest = New InsertLSBenutzerRequest()
            inValue.Body = New InsertLSBenutzerRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSBenutzerResponse = CType(Me,KundenRegServiceSoap).InsertLSBenutzer(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSBSDaten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSBSDaten(ByVal request As InsertLSBSDatenRequest) As InsertLSBSDatenResponse Implements KundenRegServiceSoap.InsertLSBSDaten
            Return MyBase.Channel.InsertLSBSDaten(request)
        End Function
        
        ''' <summary>
        ''' Sends a BSDaten array, the type GetLSBSDaten returns.
        ''' </summary>
        Public Sub InsertLSBSDaten(ByVal log As Login, ByVal lA() As BSDaten)
            Dim inValue As InsertLSBSDatenRequest = New InsertLSBSDatenRequest()
            inValue.Body = New InsertLSBSDatenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSBSDatenResponse = CType(Me,KundenRegServiceSoap).InsertLSBSDaten(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSCheckliste.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSCheckliste(ByVal request As InsertLSChecklisteRequest) As InsertLSChecklisteResponse Implements KundenRegServiceSoap.InsertLSCheckliste
            Return MyBase.Channel.InsertLSCheckliste(request)
        End Function
        
        ''' <summary>
        ''' Sends a Checkliste array. The plural Checklisten type needs InsertLSChecklisten instead.
        ''' </summary>
        Public Sub InsertLSCheckliste(ByVal log As Login, ByVal lA() As Checkliste)
            Dim inValue As InsertLSChecklisteRequest = New InsertLSChecklisteRequest()
            inValue.Body = New InsertLSChecklisteRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSChecklisteResponse = CType(Me,KundenRegServiceSoap).InsertLSCheckliste(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSChecklisten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSChecklisten(ByVal request As InsertLSChecklistenRequest) As InsertLSChecklistenResponse Implements KundenRegServiceSoap.InsertLSChecklisten
            Return MyBase.Channel.InsertLSChecklisten(request)
        End Function
        
        ''' <summary>
        ''' Sends a Checklisten array, the type GetLSChecklisten returns.
        ''' </summary>
        Public Sub InsertLSChecklisten(ByVal log As Login, ByVal lA() As Checklisten)
            Dim inValue As InsertLSChecklistenRequest = New InsertLSChecklistenRequest()
            inValue.Body = New InsertLSChecklistenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSChecklistenResponse = CType(Me,KundenRegServiceSoap).InsertLSChecklisten(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSDay.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSDay(ByVal request As InsertLSDayRequest) As InsertLSDayResponse Implements KundenRegServiceSoap.InsertLSDay
            Return MyBase.Channel.InsertLSDay(request)
        End Function
        
        ''' <summary>
        ''' Sends a Day array, kept apart from the Tag arrays of InsertLSTage.
        ''' </summary>
        Public Sub InsertLSDay(ByVal log As Login, ByVal lA() As Day)
            Dim inValue As InsertLSDayRequest = New InsertLSDayRequest()
            inValue.Body = New InsertLSDayRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSDayResponse = CType(Me,KundenRegServiceSoap).InsertLSDay(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSEinstellungen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSEinstellungen(ByVal request As InsertLSEinstellungenRequest) As InsertLSEinstellungenResponse Implements KundenRegServiceSoap.InsertLSEinstellungen
            Return MyBase.Channel.InsertLSEinstellungen(request)
        End Function
        
        ''' <summary>
        ''' Sends an Einstellungen array, the LS-family settings type.
        ''' </summary>
        Public Sub InsertLSEinstellungen(ByVal log As Login, ByVal lA() As Einstellungen)
            Dim inValue As InsertLSEinstellungenRequest = New InsertLSEinstellungenRequest()
            inValue.Body = New InsertLSEinstellungenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSEinstellungenResponse = CType(Me,KundenRegServiceSoap).InsertLSEinstellungen(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSFahrtkosten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSFahrtkosten(ByVal request As InsertLSFahrtkostenRequest) As InsertLSFahrtkostenResponse Implements KundenRegServiceSoap.InsertLSFahrtkosten
            Return MyBase.Channel.InsertLSFahrtkosten(request)
        End Function
        
        ''' <summary>
        ''' Sends a Fahrtkosten array, the type GetLSFahrtkosten returns.
        ''' </summary>
        Public Sub InsertLSFahrtkosten(ByVal log As Login, ByVal lA() As Fahrtkosten)
            Dim inValue As InsertLSFahrtkostenRequest = New InsertLSFahrtkostenRequest()
            inValue.Body = New InsertLSFahrtkostenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSFahrtkostenResponse = CType(Me,KundenRegServiceSoap).InsertLSFahrtkosten(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSFeiertage.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSFeiertage(ByVal request As InsertLSFeiertageRequest) As InsertLSFeiertageResponse Implements KundenRegServiceSoap.InsertLSFeiertage
            Return MyBase.Channel.InsertLSFeiertage(request)
        End Function
        
        ''' <summary>
        ''' Sends a Feiertag array, the type GetLSFeiertage returns.
        ''' </summary>
        Public Sub InsertLSFeiertage(ByVal log As Login, ByVal lA() As Feiertag)
            Dim inValue As InsertLSFeiertageRequest = New InsertLSFeiertageRequest()
            inValue.Body = New InsertLSFeiertageRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSFeiertageResponse = CType(Me,KundenRegServiceSoap).InsertLSFeiertage(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSHaendler.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSHaendler(ByVal request As InsertLSHaendlerRequest) As InsertLSHaendlerResponse Implements KundenRegServiceSoap.InsertLSHaendler
            Return MyBase.Channel.InsertLSHaendler(request)
        End Function
        
        ''' <summary>
        ''' Sends a Haendler array, the type GetLSHaendler returns.
        ''' </summary>
        Public Sub InsertLSHaendler(ByVal log As Login, ByVal lA() As Haendler)
            Dim inValue As InsertLSHaendlerRequest = New InsertLSHaendlerRequest()
            inValue.Body = New InsertLSHaendlerRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSHaendlerResponse = CType(Me,KundenRegServiceSoap).InsertLSHaendler(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSImportierteArbeitszeiten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSImportierteArbeitszeiten(ByVal request As InsertLSImportierteArbeitszeitenRequest) As InsertLSImportierteArbeitszeitenResponse Implements KundenRegServiceSoap.InsertLSImportierteArbeitszeiten
            Return MyBase.Channel.InsertLSImportierteArbeitszeiten(request)
        End Function
        
        ''' <summary>
        ''' Sends IAuftragsZeiten elements, the type GetLSImportierteAuftragszeiten returns, despite
        ''' the differing operation name.
        ''' </summary>
        Public Sub InsertLSImportierteArbeitszeiten(ByVal log As Login, ByVal lA() As IAuftragsZeiten)
            Dim inValue As InsertLSImportierteArbeitszeitenRequest = New InsertLSImportierteArbeitszeitenRequest()
            inValue.Body = New InsertLSImportierteArbeitszeitenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSImportierteArbeitszeitenResponse = CType(Me,KundenRegServiceSoap).InsertLSImportierteArbeitszeiten(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSImportWA.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSImportWA(ByVal request As InsertLSImportWARequest) As InsertLSImportWAResponse Implements KundenRegServiceSoap.InsertLSImportWA
            Return MyBase.Channel.InsertLSImportWA(request)
        End Function
        
        ''' <summary>
        ''' Sends an Import_WochenAbweichung array, the type GetLSImportWA returns.
        ''' </summary>
        Public Sub InsertLSImportWA(ByVal log As Login, ByVal lA() As Import_WochenAbweichung)
            Dim inValue As InsertLSImportWARequest = New InsertLSImportWARequest()
            inValue.Body = New InsertLSImportWARequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSImportWAResponse = CType(Me,KundenRegServiceSoap).InsertLSImportWA(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSImportTA.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSImportTA(ByVal request As InsertLSImportTARequest) As InsertLSImportTAResponse Implements KundenRegServiceSoap.InsertLSImportTA
            Return MyBase.Channel.InsertLSImportTA(request)
        End Function
        
        ''' <summary>
        ''' Sends an Import_TagesAbweichung array, the type GetLSImportTA returns.
        ''' </summary>
        Public Sub InsertLSImportTA(ByVal log As Login, ByVal lA() As Import_TagesAbweichung)
            Dim inValue As InsertLSImportTARequest = New InsertLSImportTARequest()
            inValue.Body = New InsertLSImportTARequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSImportTAResponse = CType(Me,KundenRegServiceSoap).InsertLSImportTA(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSKFZ.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSKFZ(ByVal request As InsertLSKFZRequest) As InsertLSKFZResponse Implements KundenRegServiceSoap.InsertLSKFZ
            Return MyBase.Channel.InsertLSKFZ(request)
        End Function
        
        ''' <summary>
        ''' Sends a KFZ array, the type GetLSKFZs returns.
        ''' </summary>
        Public Sub InsertLSKFZ(ByVal log As Login, ByVal lA() As KFZ)
            Dim inValue As InsertLSKFZRequest = New InsertLSKFZRequest()
            inValue.Body = New InsertLSKFZRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSKFZResponse = CType(Me,KundenRegServiceSoap).InsertLSKFZ(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSKontakte.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSKontakte(ByVal request As InsertLSKontakteRequest) As InsertLSKontakteResponse Implements KundenRegServiceSoap.InsertLSKontakte
            Return MyBase.Channel.InsertLSKontakte(request)
        End Function
        
        ''' <summary>
        ''' Sends a Kontakt array, the type GetLSKontakte returns.
        ''' </summary>
        Public Sub InsertLSKontakte(ByVal log As Login, ByVal lA() As Kontakt)
            Dim inValue As InsertLSKontakteRequest = New InsertLSKontakteRequest()
            inValue.Body = New InsertLSKontakteRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSKontakteResponse = CType(Me,KundenRegServiceSoap).InsertLSKontakte(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSKostenstellen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSKostenstellen(ByVal request As InsertLSKostenstellenRequest) As InsertLSKostenstellenResponse Implements KundenRegServiceSoap.InsertLSKostenstellen
            Return MyBase.Channel.InsertLSKostenstellen(request)
        End Function
        
        ''' <summary>
        ''' Sends a Kostenstelle array, the type GetLSKostenstellen returns.
        ''' </summary>
        Public Sub InsertLSKostenstellen(ByVal log As Login, ByVal lA() As Kostenstelle)
            Dim inValue As InsertLSKostenstellenRequest = New InsertLSKostenstellenRequest()
            inValue.Body = New InsertLSKostenstellenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSKostenstellenResponse = CType(Me,KundenRegServiceSoap).InsertLSKostenstellen(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSImportKostenstelle.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSImportKostenstelle(ByVal request As InsertLSImportKostenstelleRequest) As InsertLSImportKostenstelleResponse Implements KundenRegServiceSoap.InsertLSImportKostenstelle
            Return MyBase.Channel.InsertLSImportKostenstelle(request)
        End Function
        
        ''' <summary>
        ''' Sends a KoStI array, the type GetLSImportKost returns.
        ''' </summary>
        Public Sub InsertLSImportKostenstelle(ByVal log As Login, ByVal lA() As KoStI)
            Dim inValue As InsertLSImportKostenstelleRequest = New InsertLSImportKostenstelleRequest()
            inValue.Body = New InsertLSImportKostenstelleRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSImportKostenstelleResponse = CType(Me,KundenRegServiceSoap).InsertLSImportKostenstelle(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSKunden.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSKunden(ByVal request As InsertLSKundenRequest) As InsertLSKundenResponse Implements KundenRegServiceSoap.InsertLSKunden
            Return MyBase.Channel.InsertLSKunden(request)
        End Function
        
        ''' <summary>
        ''' Sends a Kunde array. Anwdaten records use InsertKunde instead.
        ''' </summary>
        Public Sub InsertLSKunden(ByVal log As Login, ByVal lA() As Kunde)
            Dim inValue As InsertLSKundenRequest = New InsertLSKundenRequest()
            inValue.Body = New InsertLSKundenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSKundenResponse = CType(Me,KundenRegServiceSoap).InsertLSKunden(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSMaschinen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSMaschinen(ByVal request As InsertLSMaschinenRequest) As InsertLSMaschinenResponse Implements KundenRegServiceSoap.InsertLSMaschinen
            Return MyBase.Channel.InsertLSMaschinen(request)
        End Function
        
        ''' <summary>
        ''' Sends a Maschine array, the type GetLSMaschinen returns.
        ''' </summary>
        Public Sub InsertLSMaschinen(ByVal log As Login, ByVal lA() As Maschine)
            Dim inValue As InsertLSMaschinenRequest = New InsertLSMaschinenRequest()
            inValue.Body = New InsertLSMaschinenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSMaschinenResponse = CType(Me,KundenRegServiceSoap).InsertLSMaschinen(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSMessprotokolle.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSMessprotokolle(ByVal request As InsertLSMessprotokolleRequest) As InsertLSMessprotokolleResponse Implements KundenRegServiceSoap.InsertLSMessprotokolle
            Return MyBase.Channel.InsertLSMessprotokolle(request)
        End Function
        
        ''' <summary>
        ''' Sends a Messprotokoll array, the type GetLSMessprotokolle returns.
        ''' </summary>
        Public Sub InsertLSMessprotokolle(ByVal log As Login, ByVal lA() As Messprotokoll)
            Dim inValue As InsertLSMessprotokolleRequest = New InsertLSMessprotokolleRequest()
            inValue.Body = New InsertLSMessprotokolleRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSMessprotokolleResponse = CType(Me,KundenRegServiceSoap).InsertLSMessprotokolle(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSMesswerte.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSMesswerte(ByVal request As InsertLSMesswerteRequest) As InsertLSMesswerteResponse Implements KundenRegServiceSoap.InsertLSMesswerte
            Return MyBase.Channel.InsertLSMesswerte(request)
        End Function
        
        ''' <summary>
        ''' Sends a Messwerte array, the type GetLSMesswerte returns.
        ''' </summary>
        Public Sub InsertLSMesswerte(ByVal log As Login, ByVal lA() As Messwerte)
            Dim inValue As InsertLSMesswerteRequest = New InsertLSMesswerteRequest()
            inValue.Body = New InsertLSMesswerteRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSMesswerteResponse = CType(Me,KundenRegServiceSoap).InsertLSMesswerte(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSMGWS.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSMGWS(ByVal request As InsertLSMGWSRequest) As InsertLSMGWSResponse Implements KundenRegServiceSoap.InsertLSMGWS
            Return MyBase.Channel.InsertLSMGWS(request)
        End Function
        
        ''' <summary>
        ''' Sends an MGWS array, the type GetLSMGWS returns.
        ''' </summary>
        Public Sub InsertLSMGWS(ByVal log As Login, ByVal lA() As MGWS)
            Dim inValue As InsertLSMGWSRequest = New InsertLSMGWSRequest()
            inValue.Body = New InsertLSMGWSRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSMGWSResponse = CType(Me,KundenRegServiceSoap).InsertLSMGWS(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSMobileGeraete.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSMobileGeraete(ByVal request As InsertLSMobileGeraeteRequest) As InsertLSMobileGeraeteResponse Implements KundenRegServiceSoap.InsertLSMobileGeraete
            Return MyBase.Channel.InsertLSMobileGeraete(request)
        End Function
        
        ''' <summary>
        ''' Sends a MobilesGe array, the type GetLSMobileGeraete returns.
        ''' </summary>
        Public Sub InsertLSMobileGeraete(ByVal log As Login, ByVal lA() As MobilesGe)
            Dim inValue As InsertLSMobileGeraeteRequest = New InsertLSMobileGeraeteRequest()
            inValue.Body = New InsertLSMobileGeraeteRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSMobileGeraeteResponse = CType(Me,KundenRegServiceSoap).InsertLSMobileGeraete(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSMonate.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSMonate(ByVal request As InsertLSMonateRequest) As InsertLSMonateResponse Implements KundenRegServiceSoap.InsertLSMonate
            Return MyBase.Channel.InsertLSMonate(request)
        End Function
        
        ''' <summary>
        ''' Sends a Monat array, the type GetLSMonate returns.
        ''' </summary>
        Public Sub InsertLSMonate(ByVal log As Login, ByVal lA() As Monat)
            Dim inValue As InsertLSMonateRequest = New InsertLSMonateRequest()
            inValue.Body = New InsertLSMonateRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSMonateResponse = CType(Me,KundenRegServiceSoap).InsertLSMonate(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSImportPersonal.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSImportPersonal(ByVal request As InsertLSImportPersonalRequest) As InsertLSImportPersonalResponse Implements KundenRegServiceSoap.InsertLSImportPersonal
            Return MyBase.Channel.InsertLSImportPersonal(request)
        End Function
        
        ''' <summary>
        ''' Sends a PersI array, the type GetLSImportPersonal returns.
        ''' </summary>
        Public Sub InsertLSImportPersonal(ByVal log As Login, ByVal lA() As PersI)
            Dim inValue As InsertLSImportPersonalRequest = New InsertLSImportPersonalRequest()
            inValue.Body = New InsertLSImportPersonalRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSImportPersonalResponse = CType(Me,KundenRegServiceSoap).InsertLSImportPersonal(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSProfile.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSProfile(ByVal request As InsertLSProfileRequest) As InsertLSProfileResponse Implements KundenRegServiceSoap.InsertLSProfile
            Return MyBase.Channel.InsertLSProfile(request)
        End Function
        
        ''' <summary>
        ''' Sends a Profil array; the same type also goes through UpdateLSProfile and
        ''' InsertLSBenutzerData.
        ''' </summary>
        Public Sub InsertLSProfile(ByVal log As Login, ByVal lA() As Profil)
            Dim inValue As InsertLSProfileRequest = New InsertLSProfileRequest()
            inValue.Body = New InsertLSProfileRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSProfileResponse = CType(Me,KundenRegServiceSoap).InsertLSProfile(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSProjekte.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSProjekte(ByVal request As InsertLSProjekteRequest) As InsertLSProjekteResponse Implements KundenRegServiceSoap.InsertLSProjekte
            Return MyBase.Channel.InsertLSProjekte(request)
        End Function
        
        ''' <summary>
        ''' Sends a Projekt array, the type GetLSProjekte returns.
        ''' </summary>
        Public Sub InsertLSProjekte(ByVal log As Login, ByVal lA() As Projekt)
            Dim inValue As InsertLSProjekteRequest = New InsertLSProjekteRequest()
            inValue.Body = New InsertLSProjekteRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSProjekteResponse = CType(Me,KundenRegServiceSoap).InsertLSProjekte(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSTage.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSTage(ByVal request As InsertLSTageRequest) As InsertLSTageResponse Implements KundenRegServiceSoap.InsertLSTage
            Return MyBase.Channel.InsertLSTage(request)
        End Function
        
        ''' <summary>
        ''' Sends a Tag array, the type GetLSTage returns.
        ''' </summary>
        Public Sub InsertLSTage(ByVal log As Login, ByVal lA() As Tag)
            Dim inValue As InsertLSTageRequest = New InsertLSTageRequest()
            inValue.Body = New InsertLSTageRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSTageResponse = CType(Me,KundenRegServiceSoap).InsertLSTage(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSTagesAbweichungen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSTagesAbweichungen(ByVal request As InsertLSTagesAbweichungenRequest) As InsertLSTagesAbweichungenResponse Implements KundenRegServiceSoap.InsertLSTagesAbweichungen
            Return MyBase.Channel.InsertLSTagesAbweichungen(request)
        End Function
        
        ''' <summary>
        ''' Sends a TagesAbweichung array; imported Import_TagesAbweichung data uses
        ''' InsertLSImportTA.
        ''' </summary>
        Public Sub InsertLSTagesAbweichungen(ByVal log As Login, ByVal lA() As TagesAbweichung)
            Dim inValue As InsertLSTagesAbweichungenRequest = New InsertLSTagesAbweichungenRequest()
            inValue.Body = New InsertLSTagesAbweichungenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSTagesAbweichungenResponse = CType(Me,KundenRegServiceSoap).InsertLSTagesAbweichungen(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSTerminarten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSTerminarten(ByVal request As InsertLSTerminartenRequest) As InsertLSTerminartenResponse Implements KundenRegServiceSoap.InsertLSTerminarten
            Return MyBase.Channel.InsertLSTerminarten(request)
        End Function
        
        ''' <summary>
        ''' Sends a Terminart array, the type GetLSTerminarten returns.
        ''' </summary>
        Public Sub InsertLSTerminarten(ByVal log As Login, ByVal lA() As Terminart)
            Dim inValue As InsertLSTerminartenRequest = New InsertLSTerminartenRequest()
            inValue.Body = New InsertLSTerminartenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSTerminartenResponse = CType(Me,KundenRegServiceSoap).InsertLSTerminarten(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSTextbausteine.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSTextbausteine(ByVal request As InsertLSTextbausteineRequest) As InsertLSTextbausteineResponse Implements KundenRegServiceSoap.InsertLSTextbausteine
            Return MyBase.Channel.InsertLSTextbausteine(request)
        End Function
        
        ''' <summary>
        ''' Sends a Textbaustein array, the type GetLSTextbausteine returns.
        ''' </summary>
        Public Sub InsertLSTextbausteine(ByVal log As Login, ByVal lA() As Textbaustein)
            Dim inValue As InsertLSTextbausteineRequest = New InsertLSTextbausteineRequest()
            inValue.Body = New InsertLSTextbausteineRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSTextbausteineResponse = CType(Me,KundenRegServiceSoap).InsertLSTextbausteine(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSUeberstunden.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSUeberstunden(ByVal request As InsertLSUeberstundenRequest) As InsertLSUeberstundenResponse Implements KundenRegServiceSoap.InsertLSUeberstunden
            Return MyBase.Channel.InsertLSUeberstunden(request)
        End Function
        
        ''' <summary>
        ''' Sends an UeberStunden array, the type GetLSUeberstunden returns.
        ''' </summary>
        Public Sub InsertLSUeberstunden(ByVal log As Login, ByVal lA() As UeberStunden)
            Dim inValue As InsertLSUeberstundenRequest = New InsertLSUeberstundenRequest()
            inValue.Body = New InsertLSUeberstundenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSUeberstundenResponse = CType(Me,KundenRegServiceSoap).InsertLSUeberstunden(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSVorlagen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSVorlagen(ByVal request As InsertLSVorlagenRequest) As InsertLSVorlagenResponse Implements KundenRegServiceSoap.InsertLSVorlagen
            Return MyBase.Channel.InsertLSVorlagen(request)
        End Function
        
        ''' <summary>
        ''' Sends a Vorlage array, the type GetLSVorlagen returns.
        ''' </summary>
        Public Sub InsertLSVorlagen(ByVal log As Login, ByVal lA() As Vorlage)
            Dim inValue As InsertLSVorlagenRequest = New InsertLSVorlagenRequest()
            inValue.Body = New InsertLSVorlagenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSVorlagenResponse = CType(Me,KundenRegServiceSoap).InsertLSVorlagen(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSWochenAbweichungen.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSWochenAbweichungen(ByVal request As InsertLSWochenAbweichungenRequest) As InsertLSWochenAbweichungenResponse Implements KundenRegServiceSoap.InsertLSWochenAbweichungen
            Return MyBase.Channel.InsertLSWochenAbweichungen(request)
        End Function
        
        ''' <summary>
        ''' Sends a WochenAbweichung array; imported Import_WochenAbweichung data uses
        ''' InsertLSImportWA.
        ''' </summary>
        Public Sub InsertLSWochenAbweichungen(ByVal log As Login, ByVal lA() As WochenAbweichung)
            Dim inValue As InsertLSWochenAbweichungenRequest = New InsertLSWochenAbweichungenRequest()
            inValue.Body = New InsertLSWochenAbweichungenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSWochenAbweichungenResponse = CType(Me,KundenRegServiceSoap).InsertLSWochenAbweichungen(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSExportZeiten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSExportZeiten(ByVal request As InsertLSExportZeitenRequest) As InsertLSExportZeitenResponse Implements KundenRegServiceSoap.InsertLSExportZeiten
            Return MyBase.Channel.InsertLSExportZeiten(request)
        End Function
        
        ''' <summary>
        ''' Sends a ZeitE array, the type GetLSExportZeiten returns.
        ''' </summary>
        Public Sub InsertLSExportZeiten(ByVal log As Login, ByVal lA() As ZeitE)
            Dim inValue As InsertLSExportZeitenRequest = New InsertLSExportZeitenRequest()
            inValue.Body = New InsertLSExportZeitenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSExportZeitenResponse = CType(Me,KundenRegServiceSoap).InsertLSExportZeiten(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSImportZeiten.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSImportZeiten(ByVal request As InsertLSImportZeitenRequest) As InsertLSImportZeitenResponse Implements KundenRegServiceSoap.InsertLSImportZeiten
            Return MyBase.Channel.InsertLSImportZeiten(request)
        End Function
        
        ''' <summary>
        ''' Sends a ZeitI array, the type GetLSImportZeiten returns.
        ''' </summary>
        Public Sub InsertLSImportZeiten(ByVal log As Login, ByVal lA() As ZeitI)
            Dim inValue As InsertLSImportZeitenRequest = New InsertLSImportZeitenRequest()
            inValue.Body = New InsertLSImportZeitenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSImportZeitenResponse = CType(Me,KundenRegServiceSoap).InsertLSImportZeiten(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for InsertLSZulagen, the last insert in the class.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertLSZulagen(ByVal request As InsertLSZulagenRequest) As InsertLSZulagenResponse Implements KundenRegServiceSoap.InsertLSZulagen
            Return MyBase.Channel.InsertLSZulagen(request)
        End Function
        
        ''' <summary>
        ''' Sends a Zulage array, the type GetLSZulagen returns.
        ''' </summary>
        Public Sub InsertLSZulagen(ByVal log As Login, ByVal lA() As Zulage)
            Dim inValue As InsertLSZulagenRequest = New InsertLSZulagenRequest()
            inValue.Body = New InsertLSZulagenRequestBody()
            inValue.Body.log = log
            inValue.Body.lA = lA
            Dim retVal As InsertLSZulagenResponse = CType(Me,KundenRegServiceSoap).InsertLSZulagen(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for DeleteKunden.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteKunden(ByVal request As DeleteKundenRequest) As DeleteKundenResponse Implements KundenRegServiceSoap.DeleteKunden
            Return MyBase.Channel.DeleteKunden(request)
        End Function
        
        ''' <summary>
        ''' The list of records is typed ArrayOfInt, a separate type rather than an Integer array.
        ''' Callers must build an ArrayOfInt for lKun, and the wrapper passes it on unchecked.
        ''' </summary>
        Public Sub DeleteKunden(ByVal log As Login, ByVal lKun As ArrayOfInt)
            Dim inValue As DeleteKundenRequest = New DeleteKundenRequest()
            inValue.Body = New DeleteKundenRequestBody()
            inValue.Body.log = log
            inValue.Body.lKun = lKun
            Dim retVal As DeleteKundenResponse = CType(Me,KundenRegServiceSoap).DeleteKunden(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for DeleteBenutzer.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteBenutzer(ByVal request As DeleteBenutzerRequest) As DeleteBenutzerResponse Implements KundenRegServiceSoap.DeleteBenutzer
            Return MyBase.Channel.DeleteBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Sends an RABenutzer array, such as elements taken from GetBenutzer. DeleteLSBenutzer, by
        ''' contrast, sends only the Login.
        ''' </summary>
        Public Sub DeleteBenutzer(ByVal log As Login, ByVal lB() As RABenutzer)
            Dim inValue As DeleteBenutzerRequest = New DeleteBenutzerRequest()
            inValue.Body = New DeleteBenutzerRequestBody()
            inValue.Body.log = log
            inValue.Body.lB = lB
            Dim retVal As DeleteBenutzerResponse = CType(Me,KundenRegServiceSoap).DeleteBenutzer(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for DeleteUpdateHistorie.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteUpdateHistorie(ByVal request As DeleteUpdateHistorieRequest) As DeleteUpdateHistorieResponse Implements KundenRegServiceSoap.DeleteUpdateHistorie
            Return MyBase.Channel.DeleteUpdateHistorie(request)
        End Function
        
        ''' <summary>
        ''' Sends an UpdateHis array, the element type that GetUpdateHis and GetUpdateHistorie
        ''' return.
        ''' </summary>
        Public Sub DeleteUpdateHistorie(ByVal log As Login, ByVal lUH() As UpdateHis)
            Dim inValue As DeleteUpdateHistorieRequest = New DeleteUpdateHistorieRequest()
            inValue.Body = New DeleteUpdateHistorieRequestBody()
            inValue.Body.log = log
            inValue.Body.lUH = lUH
            Dim retVal As DeleteUpdateHistorieResponse = CType(Me,KundenRegServiceSoap).DeleteUpdateHistorie(inValue)
        End Sub
        
        ''' <summary>
        ''' Prefixed contract member for DeleteLSData, reached through the interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function VelbefenRegService_KundenRegServiceSoap_DeleteLSData(ByVal request As DeleteLSDataRequest) As DeleteLSDataResponse Implements KundenRegServiceSoap.DeleteLSData
            Return MyBase.Channel.DeleteLSData(request)
        End Function
        
        ''' <summary>
        ''' Sends only the Login, like the DeleteLS operations earlier. Its name covers no single
        ''' record group, and nothing in this class calls the individual DeleteLS operations on its
        ''' behalf.
        ''' </summary>
        Public Sub DeleteLSData(ByVal log As Login)
            Dim inValue As DeleteLSDataRequest = New DeleteLSDataRequest()
            inValue.Body = New DeleteLSDataRequestBody()
            inValue.Body.log = log
            Dim retVal As DeleteLSDataResponse = CType(Me,KundenRegServiceSoap).DeleteLSData(inValue)
        End Sub
        
        ''' <summary>
        ''' Bare-name contract member for DeleteProfil, the last operation in the class.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteProfil(ByVal request As DeleteProfilRequest) As DeleteProfilResponse Implements KundenRegServiceSoap.DeleteProfil
            Return MyBase.Channel.DeleteProfil(request)
        End Function
        
        ''' <summary>
        ''' Names one RAProfil, the type GetProfils returns. LS-family Profil records are removed by
        ''' DeleteLSProfile instead.
        ''' </summary>
        Public Sub DeleteProfil(ByVal log As Login, ByVal profil As RAProfil)
            Dim inValue As DeleteProfilRequest = New DeleteProfilRequest()
            inValue.Body = New DeleteProfilRequestBody()
            inValue.Body.log = log
            inValue.Body.profil = profil
            Dim retVal As DeleteProfilResponse = CType(Me,KundenRegServiceSoap).DeleteProfil(inValue)
        End Sub
    End Class
    
End Namespace
