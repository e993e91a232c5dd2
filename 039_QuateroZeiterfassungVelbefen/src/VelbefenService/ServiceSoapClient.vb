' Lets the rest of the program call each operation of the SOAP contract ServiceSoap as an ordinary
' method over a WCF channel. Each operation has two members. One takes the whole request message
' and passes it straight to the channel that ClientBase keeps. The other takes the Login plus the
' operation's arguments, packs them into a new request body, sends that request through the first
' member via the ServiceSoap interface, and returns the result field of the response body when the
' operation has one. All members of one instance share that instance's single channel, so the
' endpoint chosen by the constructor applies to every call, and a channel that has faulted can
' only be replaced by creating a new client.
Imports System.ServiceModel

Namespace VelbefenService
    
    ''' <summary>
    ''' ClientBase(Of ServiceSoap) supplies the Channel property that every message-level member
    ''' uses, typed to the ServiceSoap interface this class also implements. The convenience
    ''' overloads therefore go through the class's own interface implementation rather than calling
    ''' Channel directly. DebuggerStepThrough makes the debugger step over these members, so
    ''' stepping into a call from calling code does not stop inside the wrapper.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap)
        Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap
        
        ''' <summary>
        ''' ClientBase looks up the client endpoint configured for the ServiceSoap contract in the
        ''' application configuration. Configuration must match exactly one such endpoint; with
        ''' none, or with several and no name given, ClientBase raises an InvalidOperationException
        ''' here rather than at the first call.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects the endpoint element whose name attribute equals endpointConfigurationName,
        ''' which is needed once configuration holds more than one endpoint for the contract. A name
        ''' that matches no element fails in ClientBase when the client is constructed.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviour settings from the named endpoint but replaces its address
        ''' with remoteAddress. The string is parsed as a URI, so a malformed value fails at
        ''' construction. This lets one configuration entry point at different servers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the address arrives as an EndpointAddress, which can
        ''' also carry identity and address headers that a plain string cannot.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Reads no configuration at all: the binding and address given in code define the whole
        ''' endpoint. Any settings that would otherwise come from the config file, such as timeouts
        ''' or message size limits, have to be set on this binding object before the call.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' This is the message-level form of the operation: it hands the complete
        ''' UpdateTextbausteineRequest to the channel and returns the response unchanged. ClientBase
        ''' opens the channel on first use if it is not open yet. The call blocks until the reply
        ''' arrives or the binding's send timeout expires. Because the convenience overload below
        ''' reaches the service only through this member, anything added here applies to both ways
        ''' of calling. EditorBrowsable Advanced hides it from default IntelliSense listings.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateTextbausteine(ByVal request As UpdateTextbausteineRequest) As UpdateTextbausteineResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateTextbausteine
            Return MyBase.Channel.UpdateTextbausteine(request)
        End Function
        
        ''' <summary>
        ''' Builds a fresh request and body on each call, puts the Login in Body.data and the
        ''' Textbaustein array in Body.lTB, then sends the request through the interface member
        ''' above. The array goes out as given; this method checks neither for Nothing nor for
        ''' length. As a Sub it hands nothing back, so a failure shows only as an exception from the
        ''' channel. InsertTextbausteine and DeleteTextbausteine take the same array type, and
        ''' GetTextbausteine returns it.
        ''' </summary>
        Public Sub UpdateTextbausteine(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lTB() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Textbaustein)
            Dim inValue As UpdateTextbausteineRequest = New UpdateTextbausteineRequest()
            inValue.Body = New UpdateTextbausteineRequestBody()
            inValue.Body.data = data
            inValue.Body.lTB = lTB
            ' Casting Me to ServiceSoap selects the interface member that takes the request object
            ' instead of this same-named overload, so the call runs through the message-level form
            ' and on to the channel. The same cast closes every convenience member in the class.
            Dim retVal As UpdateTextbausteineResponse = CType(Me,ServiceSoap).UpdateTextbausteine(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateMobileGeraete(ByVal request As UpdateMobileGeraeteRequest) As UpdateMobileGeraeteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateMobileGeraete
            Return MyBase.Channel.UpdateMobileGeraete(request)
        End Function
        
        ''' <summary>
        ''' Packs the Login into Body.data and the MobilesGe array into Body.lMG, and sends the
        ''' whole array in one request. MobilesGe is the type that GetMobileGerate returns and that
        ''' InsertMobilesGeraet, UpdateMobileGe and DeleteMobileGeraete take, so a list read earlier
        ''' can be edited and passed back here. MGWS records cannot be sent here because the
        ''' parameter is typed MobilesGe().
        ''' </summary>
        Public Sub UpdateMobileGeraete(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lMG() As Quatero.Zeiterfassung.Velbefen.VelbefenService.MobilesGe)
            Dim inValue As UpdateMobileGeraeteRequest = New UpdateMobileGeraeteRequest()
            inValue.Body = New UpdateMobileGeraeteRequestBody()
            inValue.Body.data = data
            inValue.Body.lMG = lMG
            Dim retVal As UpdateMobileGeraeteResponse = CType(Me,ServiceSoap).UpdateMobileGeraete(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateWebServiceMobileGeraete(ByVal request As UpdateWebServiceMobileGeraeteRequest) As UpdateWebServiceMobileGeraeteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateWebServiceMobileGeraete
            Return MyBase.Channel.UpdateWebServiceMobileGeraete(request)
        End Function
        
        ''' <summary>
        ''' Has the same request shape as UpdateMobileGeraete, but carries an MGWS array in
        ''' Body.lMGWS. MGWS records come from GetMobGeWS. Single records go through
        ''' InsertWebServiceMobilesGeraet or UpdateMoGWS, and DeleteWebServiceMobileGeraete takes
        ''' the same array type, so one array read from GetMobGeWS fits each of them.
        ''' </summary>
        Public Sub UpdateWebServiceMobileGeraete(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lMGWS() As Quatero.Zeiterfassung.Velbefen.VelbefenService.MGWS)
            Dim inValue As UpdateWebServiceMobileGeraeteRequest = New UpdateWebServiceMobileGeraeteRequest()
            inValue.Body = New UpdateWebServiceMobileGeraeteRequestBody()
            inValue.Body.data = data
            inValue.Body.lMGWS = lMGWS
            Dim retVal As UpdateWebServiceMobileGeraeteResponse = CType(Me,ServiceSoap).UpdateWebServiceMobileGeraete(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateKostenstellen(ByVal request As UpdateKostenstellenRequest) As UpdateKostenstellenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateKostenstellen
            Return MyBase.Channel.UpdateKostenstellen(request)
        End Function
        
        ''' <summary>
        ''' Sends the Kostenstelle array in Body.lKost as one request. The same type comes back from
        ''' GetKostenstellen and GetEvrovanKostenstelle. InsertKostenstelle creates one record and
        ''' returns a String, InsertKostenstellen creates many, and UpdateKostenstelle changes one.
        ''' A list of twenty records costs one round trip here, against twenty through
        ''' UpdateKostenstelle.
        ''' </summary>
        Public Sub UpdateKostenstellen(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lKost() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kostenstelle)
            Dim inValue As UpdateKostenstellenRequest = New UpdateKostenstellenRequest()
            inValue.Body = New UpdateKostenstellenRequestBody()
            inValue.Body.data = data
            inValue.Body.lKost = lKost
            Dim retVal As UpdateKostenstellenResponse = CType(Me,ServiceSoap).UpdateKostenstellen(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateAZMs(ByVal request As UpdateAZMsRequest) As UpdateAZMsResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateAZMs
            Return MyBase.Channel.UpdateAZMs(request)
        End Function
        
        ''' <summary>
        ''' Sends the Arbeitszeitmodell array in Body.lAZM. GetAZGrunddaten and GetEvrovanAZM return
        ''' this array type and GetAZBenutzer returns a single instance, so their results can be
        ''' edited and sent back here. UpdateAZM is the one-record form, and InsertAZMs is the
        ''' insert counterpart with the same array and the same field name.
        ''' </summary>
        Public Sub UpdateAZMs(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lAZM() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Arbeitszeitmodell)
            Dim inValue As UpdateAZMsRequest = New UpdateAZMsRequest()
            inValue.Body = New UpdateAZMsRequestBody()
            inValue.Body.data = data
            inValue.Body.lAZM = lAZM
            Dim retVal As UpdateAZMsResponse = CType(Me,ServiceSoap).UpdateAZMs(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateHaendler(ByVal request As UpdateHaendlerRequest) As UpdateHaendlerResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateHaendler
            Return MyBase.Channel.UpdateHaendler(request)
        End Function
        
        ''' <summary>
        ''' Takes one Haendler, not an array, and puts it into Body.ha next to the Login.
        ''' GetHaendler returns an array of the same type, so a caller updating several records
        ''' calls this once per element, and each call is a separate blocking round trip on the
        ''' shared channel.
        ''' </summary>
        Public Sub UpdateHaendler(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ha As Quatero.Zeiterfassung.Velbefen.VelbefenService.Haendler)
            Dim inValue As UpdateHaendlerRequest = New UpdateHaendlerRequest()
            inValue.Body = New UpdateHaendlerRequestBody()
            inValue.Body.data = data
            inValue.Body.ha = ha
            Dim retVal As UpdateHaendlerResponse = CType(Me,ServiceSoap).UpdateHaendler(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateArtikel(ByVal request As UpdateArtikelRequest) As UpdateArtikelResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateArtikel
            Return MyBase.Channel.UpdateArtikel(request)
        End Function
        
        ''' <summary>
        ''' Sends an Artikel array in Body.lART. Each call is one request whatever the array length,
        ''' so 200 articles cost one round trip here, against 200 through UpdateOneArtikel. The
        ''' field name lART is specific to this request body; InsertArtikels and DeleteArtikel use
        ''' their own field names for the same array type.
        ''' </summary>
        Public Sub UpdateArtikel(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lART() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Artikel)
            Dim inValue As UpdateArtikelRequest = New UpdateArtikelRequest()
            inValue.Body = New UpdateArtikelRequestBody()
            inValue.Body.data = data
            inValue.Body.lART = lART
            Dim retVal As UpdateArtikelResponse = CType(Me,ServiceSoap).UpdateArtikel(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateMessprotokol(ByVal request As UpdateMessprotokolRequest) As UpdateMessprotokolResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateMessprotokol
            Return MyBase.Channel.UpdateMessprotokol(request)
        End Function
        
        ''' <summary>
        ''' Sends a single Messprotokoll in Body.mp, with no array form for updates.
        ''' GetMessprotokolle returns an array of this type, and InsertMessprotokol and
        ''' DeleteMessprotokol take one record in a field with the same name, so the caller picks
        ''' one element per call.
        ''' </summary>
        Public Sub UpdateMessprotokol(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal mp As Quatero.Zeiterfassung.Velbefen.VelbefenService.Messprotokoll)
            Dim inValue As UpdateMessprotokolRequest = New UpdateMessprotokolRequest()
            inValue.Body = New UpdateMessprotokolRequestBody()
            inValue.Body.data = data
            inValue.Body.mp = mp
            Dim retVal As UpdateMessprotokolResponse = CType(Me,ServiceSoap).UpdateMessprotokol(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateChecklisten(ByVal request As UpdateChecklistenRequest) As UpdateChecklistenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateChecklisten
            Return MyBase.Channel.UpdateChecklisten(request)
        End Function
        
        ''' <summary>
        ''' Takes one Checklisten object, the element type of GetChecklistenVorlagen, in Body.cln.
        ''' It is a different type from Checkliste, so records from GetChecklisten do not fit here;
        ''' those go to UpdateCheckliste or UpdateChecklisteBenutzer instead.
        ''' </summary>
        Public Sub UpdateChecklisten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal cln As Quatero.Zeiterfassung.Velbefen.VelbefenService.Checklisten)
            Dim inValue As UpdateChecklistenRequest = New UpdateChecklistenRequest()
            inValue.Body = New UpdateChecklistenRequestBody()
            inValue.Body.data = data
            inValue.Body.cln = cln
            Dim retVal As UpdateChecklistenResponse = CType(Me,ServiceSoap).UpdateChecklisten(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateVorlage(ByVal request As UpdateVorlageRequest) As UpdateVorlageResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateVorlage
            Return MyBase.Channel.UpdateVorlage(request)
        End Function
        
        ''' <summary>
        ''' Sends one Vorlage in Body.vorlage and returns nothing. GetVorlagen supplies the records,
        ''' InsertVorlage creates one and returns an Integer, and DeleteVorlage removes one. All
        ''' three use the same field name, so the same object can move between them unchanged.
        ''' </summary>
        Public Sub UpdateVorlage(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal vorlage As Quatero.Zeiterfassung.Velbefen.VelbefenService.Vorlage)
            Dim inValue As UpdateVorlageRequest = New UpdateVorlageRequest()
            inValue.Body = New UpdateVorlageRequestBody()
            inValue.Body.data = data
            inValue.Body.vorlage = vorlage
            Dim retVal As UpdateVorlageResponse = CType(Me,ServiceSoap).UpdateVorlage(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateKontakt(ByVal request As UpdateKontaktRequest) As UpdateKontaktResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateKontakt
            Return MyBase.Channel.UpdateKontakt(request)
        End Function
        
        ''' <summary>
        ''' Sends one Kontakt in Body.kontakt. UpdateKontakte sends an array of the same type in
        ''' Body.lKon in one request, and GetKontakte returns the array type that both accept. For a
        ''' single edited contact this form avoids resending the whole list.
        ''' </summary>
        Public Sub UpdateKontakt(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal kontakt As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kontakt)
            Dim inValue As UpdateKontaktRequest = New UpdateKontaktRequest()
            inValue.Body = New UpdateKontaktRequestBody()
            inValue.Body.data = data
            inValue.Body.kontakt = kontakt
            Dim retVal As UpdateKontaktResponse = CType(Me,ServiceSoap).UpdateKontakt(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateKunde(ByVal request As UpdateKundeRequest) As UpdateKundeResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateKunde
            Return MyBase.Channel.UpdateKunde(request)
        End Function
        
        ''' <summary>
        ''' Sends one Kunde in Body.kunde. UpdateKunden sends an array but also names its field
        ''' kunde, so the single and array forms differ only in parameter type. GetKunden returns
        ''' Kunde() and needs a Boolean besides the Login.
        ''' </summary>
        Public Sub UpdateKunde(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal kunde As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kunde)
            Dim inValue As UpdateKundeRequest = New UpdateKundeRequest()
            inValue.Body = New UpdateKundeRequestBody()
            inValue.Body.data = data
            inValue.Body.kunde = kunde
            Dim retVal As UpdateKundeResponse = CType(Me,ServiceSoap).UpdateKunde(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateProjekt(ByVal request As UpdateProjektRequest) As UpdateProjektResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateProjekt
            Return MyBase.Channel.UpdateProjekt(request)
        End Function
        
        ''' <summary>
        ''' Sends one Projekt in Body.projekt. GetProjekte returns Projekt(), so after reading the
        ''' list, a caller can edit one element and pass it here instead of resending everything
        ''' through UpdateProjekte.
        ''' </summary>
        Public Sub UpdateProjekt(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal projekt As Quatero.Zeiterfassung.Velbefen.VelbefenService.Projekt)
            Dim inValue As UpdateProjektRequest = New UpdateProjektRequest()
            inValue.Body = New UpdateProjektRequestBody()
            inValue.Body.data = data
            inValue.Body.projekt = projekt
            Dim retVal As UpdateProjektResponse = CType(Me,ServiceSoap).UpdateProjekt(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateMesswert(ByVal request As UpdateMesswertRequest) As UpdateMesswertResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateMesswert
            Return MyBase.Channel.UpdateMesswert(request)
        End Function
        
        ''' <summary>
        ''' A single Messwerte object goes into Body.mw. UpdateMesswerte takes an array of the same
        ''' type in Body.lMW, and InsertMesswert uses the same mw field for one new record, so an
        ''' object can move from insert to update without reshaping.
        ''' </summary>
        Public Sub UpdateMesswert(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal mw As Quatero.Zeiterfassung.Velbefen.VelbefenService.Messwerte)
            Dim inValue As UpdateMesswertRequest = New UpdateMesswertRequest()
            inValue.Body = New UpdateMesswertRequestBody()
            inValue.Body.data = data
            inValue.Body.mw = mw
            Dim retVal As UpdateMesswertResponse = CType(Me,ServiceSoap).UpdateMesswert(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateCheckliste(ByVal request As UpdateChecklisteRequest) As UpdateChecklisteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateCheckliste
            Return MyBase.Channel.UpdateCheckliste(request)
        End Function
        
        ''' <summary>
        ''' Sends one Checkliste in Body.checkliste. UpdateChecklisteBenutzer takes an array of
        ''' Checkliste, and InsertOneCheckliste and InsertCheckliste are the single and array
        ''' inserts for the same type. Elements of GetChecklisten fit here directly.
        ''' </summary>
        Public Sub UpdateCheckliste(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal checkliste As Quatero.Zeiterfassung.Velbefen.VelbefenService.Checkliste)
            Dim inValue As UpdateChecklisteRequest = New UpdateChecklisteRequest()
            inValue.Body = New UpdateChecklisteRequestBody()
            inValue.Body.data = data
            inValue.Body.checkliste = checkliste
            Dim retVal As UpdateChecklisteResponse = CType(Me,ServiceSoap).UpdateCheckliste(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateABest(ByVal request As UpdateABestRequest) As UpdateABestResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateABest
            Return MyBase.Channel.UpdateABest(request)
        End Function
        
        ''' <summary>
        ''' Sends one ArtikelBestell in Body.ab. UpdateABestell, further down, sends an array of the
        ''' same type in a field also named ab. GetAuftragsArtikel returns ArtikelBestell(), and
        ''' InsertABestell returns an Integer when it creates one.
        ''' </summary>
        Public Sub UpdateABest(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ab As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArtikelBestell)
            Dim inValue As UpdateABestRequest = New UpdateABestRequest()
            inValue.Body = New UpdateABestRequestBody()
            inValue.Body.data = data
            inValue.Body.ab = ab
            Dim retVal As UpdateABestResponse = CType(Me,ServiceSoap).UpdateABest(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateAZM(ByVal request As UpdateAZMRequest) As UpdateAZMResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateAZM
            Return MyBase.Channel.UpdateAZM(request)
        End Function
        
        ''' <summary>
        ''' Sends one Arbeitszeitmodell in Body.azm. GetAZBenutzer returns a single model selected
        ''' by an azmNr, which can be edited and passed straight back here. InsertAZM and DeleteAZM
        ''' take the same single object under the same field name.
        ''' </summary>
        Public Sub UpdateAZM(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal azm As Quatero.Zeiterfassung.Velbefen.VelbefenService.Arbeitszeitmodell)
            Dim inValue As UpdateAZMRequest = New UpdateAZMRequest()
            inValue.Body = New UpdateAZMRequestBody()
            inValue.Body.data = data
            inValue.Body.azm = azm
            Dim retVal As UpdateAZMResponse = CType(Me,ServiceSoap).UpdateAZM(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateOneArtikel(ByVal request As UpdateOneArtikelRequest) As UpdateOneArtikelResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateOneArtikel
            Return MyBase.Channel.UpdateOneArtikel(request)
        End Function
        
        ''' <summary>
        ''' Single-record counterpart of UpdateArtikel: one Artikel goes into Body.artikel.
        ''' InsertArtikel and DeleteOneArtikel also take one Artikel, in a field named art, so each
        ''' body class has its own name for the same value.
        ''' </summary>
        Public Sub UpdateOneArtikel(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal artikel As Quatero.Zeiterfassung.Velbefen.VelbefenService.Artikel)
            Dim inValue As UpdateOneArtikelRequest = New UpdateOneArtikelRequest()
            inValue.Body = New UpdateOneArtikelRequestBody()
            inValue.Body.data = data
            inValue.Body.artikel = artikel
            Dim retVal As UpdateOneArtikelResponse = CType(Me,ServiceSoap).UpdateOneArtikel(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateAufgaben(ByVal request As UpdateAufgabenRequest) As UpdateAufgabenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateAufgaben
            Return MyBase.Channel.UpdateAufgaben(request)
        End Function
        
        ''' <summary>
        ''' Array update of Aufgabe records in Body.lAufg. GetAufgaben returns the same array type
        ''' and DeleteAufgaben takes it, while InsertAufgabe creates only one record at a time and
        ''' returns an Integer.
        ''' </summary>
        Public Sub UpdateAufgaben(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lAufg() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Aufgabe)
            Dim inValue As UpdateAufgabenRequest = New UpdateAufgabenRequest()
            inValue.Body = New UpdateAufgabenRequestBody()
            inValue.Body.data = data
            inValue.Body.lAufg = lAufg
            Dim retVal As UpdateAufgabenResponse = CType(Me,ServiceSoap).UpdateAufgaben(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateChecklisteBenutzer(ByVal request As UpdateChecklisteBenutzerRequest) As UpdateChecklisteBenutzerResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateChecklisteBenutzer
            Return MyBase.Channel.UpdateChecklisteBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Sends a Checkliste array in Body.lCL, the same field name and type that InsertCheckliste
        ''' uses. On this side it differs from UpdateCheckliste only in taking an array; the
        ''' operation name alone tells the service which action to perform.
        ''' </summary>
        Public Sub UpdateChecklisteBenutzer(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lCL() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Checkliste)
            Dim inValue As UpdateChecklisteBenutzerRequest = New UpdateChecklisteBenutzerRequest()
            inValue.Body = New UpdateChecklisteBenutzerRequestBody()
            inValue.Body.data = data
            inValue.Body.lCL = lCL
            Dim retVal As UpdateChecklisteBenutzerResponse = CType(Me,ServiceSoap).UpdateChecklisteBenutzer(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateKontakte(ByVal request As UpdateKontakteRequest) As UpdateKontakteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateKontakte
            Return MyBase.Channel.UpdateKontakte(request)
        End Function
        
        ''' <summary>
        ''' Array form of UpdateKontakt, sending Kontakt() in Body.lKon. InsertKontakte and
        ''' DeleteKontakte take the same array under the same field name, so one array can serve all
        ''' three calls.
        ''' </summary>
        Public Sub UpdateKontakte(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lKon() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kontakt)
            Dim inValue As UpdateKontakteRequest = New UpdateKontakteRequest()
            inValue.Body = New UpdateKontakteRequestBody()
            inValue.Body.data = data
            inValue.Body.lKon = lKon
            Dim retVal As UpdateKontakteResponse = CType(Me,ServiceSoap).UpdateKontakte(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateMesswerte(ByVal request As UpdateMesswerteRequest) As UpdateMesswerteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateMesswerte
            Return MyBase.Channel.UpdateMesswerte(request)
        End Function
        
        ''' <summary>
        ''' Array form of UpdateMesswert: Messwerte() goes into Body.lMW. GetMesswerte returns that
        ''' array, and InsertMesswerte takes it back and answers with an ArrayOfString.
        ''' </summary>
        Public Sub UpdateMesswerte(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lMW() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Messwerte)
            Dim inValue As UpdateMesswerteRequest = New UpdateMesswerteRequest()
            inValue.Body = New UpdateMesswerteRequestBody()
            inValue.Body.data = data
            inValue.Body.lMW = lMW
            Dim retVal As UpdateMesswerteResponse = CType(Me,ServiceSoap).UpdateMesswerte(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateBSDatenVNR(ByVal request As UpdateBSDatenVNRRequest) As UpdateBSDatenVNRResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateBSDatenVNR
            Return MyBase.Channel.UpdateBSDatenVNR(request)
        End Function
        
        ''' <summary>
        ''' The only update in the class with two payload fields: the BSDaten array goes into
        ''' Body.bsds and an ArrayOfString goes into Body.oldVNR, both in one message. The client
        ''' does not check that the two lists match in length, so three records with two strings are
        ''' sent exactly as given. UpdateBSDatenAll sends the same array without oldVNR.
        ''' </summary>
        Public Sub UpdateBSDatenVNR(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal bsds() As Quatero.Zeiterfassung.Velbefen.VelbefenService.BSDaten, ByVal oldVNR As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString)
            Dim inValue As UpdateBSDatenVNRRequest = New UpdateBSDatenVNRRequest()
            inValue.Body = New UpdateBSDatenVNRRequestBody()
            inValue.Body.data = data
            inValue.Body.bsds = bsds
            inValue.Body.oldVNR = oldVNR
            Dim retVal As UpdateBSDatenVNRResponse = CType(Me,ServiceSoap).UpdateBSDatenVNR(inValue)
        End Sub
        
        ''' <summary>
        ''' Message-level insert. Errors from the service come back as exceptions on this call: a
        ''' SOAP fault as a FaultException, a transport failure as a CommunicationException, a slow
        ''' reply as a TimeoutException. After a communication failure the shared channel is
        ''' faulted, and every other operation on this instance fails until a new client is created.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertZeit(ByVal request As InsertZeitRequest) As InsertZeitResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertZeit
            Return MyBase.Channel.InsertZeit(request)
        End Function
        
        ''' <summary>
        ''' Wraps one Tag with the Login, sends it, and returns the Integer the service puts into
        ''' InsertZeitResult. For example, InsertZeit(login, tag) sets Body.data = login and
        ''' Body.tag = tag; the interface call passes the request to Channel.InsertZeit, and if the
        ''' response body holds 42, the caller gets 42.
        ''' </summary>
        Public Function InsertZeit(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal tag As Quatero.Zeiterfassung.Velbefen.VelbefenService.Tag) As Integer
            Dim inValue As InsertZeitRequest = New InsertZeitRequest()
            inValue.Body = New InsertZeitRequestBody()
            inValue.Body.data = data
            inValue.Body.tag = tag
            Dim retVal As InsertZeitResponse = CType(Me,ServiceSoap).InsertZeit(inValue)
            ' Reading through retVal.Body relies on the response carrying a body. A response whose
            ' Body were Nothing would raise a NullReferenceException here instead of returning a
            ' value.
            Return retVal.Body.InsertZeitResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertZeiten(ByVal request As InsertZeitenRequest) As InsertZeitenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertZeiten
            Return MyBase.Channel.InsertZeiten(request)
        End Function
        
        ''' <summary>
        ''' Array form of InsertZeit. Tag() goes into Body.tage, and the reply comes back as an
        ''' ArrayOfString rather than an array of Integers, so callers read strings. The client does
        ''' not compare the number of strings with the number of Tag records sent.
        ''' </summary>
        Public Function InsertZeiten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal tage() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Tag) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertZeitenRequest = New InsertZeitenRequest()
            inValue.Body = New InsertZeitenRequestBody()
            inValue.Body.data = data
            inValue.Body.tage = tage
            Dim retVal As InsertZeitenResponse = CType(Me,ServiceSoap).InsertZeiten(inValue)
            Return retVal.Body.InsertZeitenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertABestell(ByVal request As InsertABestellRequest) As InsertABestellResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertABestell
            Return MyBase.Channel.InsertABestell(request)
        End Function
        
        ''' <summary>
        ''' Inserts one ArtikelBestell and returns the Integer from InsertABestellResult. The same
        ''' type goes to UpdateABest (single) and UpdateABestell (array). DeleteABestell removes
        ''' these records by an ArrayOfInt rather than by the objects themselves.
        ''' </summary>
        Public Function InsertABestell(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ab As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArtikelBestell) As Integer
            Dim inValue As InsertABestellRequest = New InsertABestellRequest()
            inValue.Body = New InsertABestellRequestBody()
            inValue.Body.data = data
            inValue.Body.ab = ab
            Dim retVal As InsertABestellResponse = CType(Me,ServiceSoap).InsertABestell(inValue)
            Return retVal.Body.InsertABestellResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertABestells(ByVal request As InsertABestellsRequest) As InsertABestellsResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertABestells
            Return MyBase.Channel.InsertABestells(request)
        End Function
        
        ''' <summary>
        ''' Array insert of ArtikelBestell in Body.lAB, answered with an ArrayOfString. The
        ''' single-record InsertABestell returns an Integer instead, so switching between the two
        ''' changes the result type callers must handle.
        ''' </summary>
        Public Function InsertABestells(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lAB() As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArtikelBestell) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertABestellsRequest = New InsertABestellsRequest()
            inValue.Body = New InsertABestellsRequestBody()
            inValue.Body.data = data
            inValue.Body.lAB = lAB
            Dim retVal As InsertABestellsResponse = CType(Me,ServiceSoap).InsertABestells(inValue)
            Return retVal.Body.InsertABestellsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertAuftraege(ByVal request As InsertAuftraegeRequest) As InsertAuftraegeResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertAuftraege
            Return MyBase.Channel.InsertAuftraege(request)
        End Function
        
        ''' <summary>
        ''' Sends AuftragL() in Body.lAuft and returns an ArrayOfString. GetAuftraege returns
        ''' AuftragL() for a Date, UpdateAuftraege takes an array back (in a field named aufs), and
        ''' DeleteAuftrag removes by ArrayOfInt.
        ''' </summary>
        Public Function InsertAuftraege(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lAuft() As Quatero.Zeiterfassung.Velbefen.VelbefenService.AuftragL) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertAuftraegeRequest = New InsertAuftraegeRequest()
            inValue.Body = New InsertAuftraegeRequestBody()
            inValue.Body.data = data
            inValue.Body.lAuft = lAuft
            Dim retVal As InsertAuftraegeResponse = CType(Me,ServiceSoap).InsertAuftraege(inValue)
            Return retVal.Body.InsertAuftraegeResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertAuftrag(ByVal request As InsertAuftragRequest) As InsertAuftragResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertAuftrag
            Return MyBase.Channel.InsertAuftrag(request)
        End Function
        
        ''' <summary>
        ''' Sends a single AuftragL in Body.auf and returns InsertAuftragResult as an Integer.
        ''' UpdateAuftrag uses the same field name auf for its single record, so an AuftragL can
        ''' move from insert to later update unchanged.
        ''' </summary>
        Public Function InsertAuftrag(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal auf As Quatero.Zeiterfassung.Velbefen.VelbefenService.AuftragL) As Integer
            Dim inValue As InsertAuftragRequest = New InsertAuftragRequest()
            inValue.Body = New InsertAuftragRequestBody()
            inValue.Body.data = data
            inValue.Body.auf = auf
            Dim retVal As InsertAuftragResponse = CType(Me,ServiceSoap).InsertAuftrag(inValue)
            Return retVal.Body.InsertAuftragResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertBenutzer(ByVal request As InsertBenutzerRequest) As InsertBenutzerResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertBenutzer
            Return MyBase.Channel.InsertBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Sends one Benutzer in Body.ben and gets an Integer back. UpdateBenutzer and
        ''' DeleteBenutzer use the same field name ben, while InsertBenutzers takes an array in bens
        ''' and answers with an ArrayOfString.
        ''' </summary>
        Public Function InsertBenutzer(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ben As Quatero.Zeiterfassung.Velbefen.VelbefenService.Benutzer) As Integer
            Dim inValue As InsertBenutzerRequest = New InsertBenutzerRequest()
            inValue.Body = New InsertBenutzerRequestBody()
            inValue.Body.data = data
            inValue.Body.ben = ben
            Dim retVal As InsertBenutzerResponse = CType(Me,ServiceSoap).InsertBenutzer(inValue)
            Return retVal.Body.InsertBenutzerResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertAdresse(ByVal request As InsertAdresseRequest) As InsertAdresseResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertAdresse
            Return MyBase.Channel.InsertAdresse(request)
        End Function
        
        ''' <summary>
        ''' Sends one Adresse in Body.adr and returns an Integer. GetAdressen and GetEvrovanPersonal
        ''' both return Adresse(), and UpdateAdresse and DeleteAdresse take one record in the same
        ''' adr field, so elements of either read fit all three writes.
        ''' </summary>
        Public Function InsertAdresse(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal adr As Quatero.Zeiterfassung.Velbefen.VelbefenService.Adresse) As Integer
            Dim inValue As InsertAdresseRequest = New InsertAdresseRequest()
            inValue.Body = New InsertAdresseRequestBody()
            inValue.Body.data = data
            inValue.Body.adr = adr
            Dim retVal As InsertAdresseResponse = CType(Me,ServiceSoap).InsertAdresse(inValue)
            Return retVal.Body.InsertAdresseResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertArtikel(ByVal request As InsertArtikelRequest) As InsertArtikelResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertArtikel
            Return MyBase.Channel.InsertArtikel(request)
        End Function
        
        ''' <summary>
        ''' Sends one Artikel in Body.art and returns an Integer. InsertArtikels sends Artikel() in
        ''' lArt and returns an ArrayOfString, while UpdateArtikel and DeleteArtikel work on arrays
        ''' named lART and lAT.
        ''' </summary>
        Public Function InsertArtikel(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal art As Quatero.Zeiterfassung.Velbefen.VelbefenService.Artikel) As Integer
            Dim inValue As InsertArtikelRequest = New InsertArtikelRequest()
            inValue.Body = New InsertArtikelRequestBody()
            inValue.Body.data = data
            inValue.Body.art = art
            Dim retVal As InsertArtikelResponse = CType(Me,ServiceSoap).InsertArtikel(inValue)
            Return retVal.Body.InsertArtikelResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertProjekt(ByVal request As InsertProjektRequest) As InsertProjektResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertProjekt
            Return MyBase.Channel.InsertProjekt(request)
        End Function
        
        ''' <summary>
        ''' Sends one Projekt in Body.pro and gets an Integer back. InsertProfil also uses a field
        ''' called pro, but typed Profil; the two request body classes are separate, so mixing them
        ''' up would not compile.
        ''' </summary>
        Public Function InsertProjekt(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal pro As Quatero.Zeiterfassung.Velbefen.VelbefenService.Projekt) As Integer
            Dim inValue As InsertProjektRequest = New InsertProjektRequest()
            inValue.Body = New InsertProjektRequestBody()
            inValue.Body.data = data
            inValue.Body.pro = pro
            Dim retVal As InsertProjektResponse = CType(Me,ServiceSoap).InsertProjekt(inValue)
            Return retVal.Body.InsertProjektResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertMonat(ByVal request As InsertMonatRequest) As InsertMonatResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertMonat
            Return MyBase.Channel.InsertMonat(request)
        End Function
        
        ''' <summary>
        ''' Sends one Monat in Body.mon and returns an Integer. InsertMonate, just below, takes an
        ''' array and returns nothing, unlike InsertZeiten or InsertKunden, which answer their
        ''' arrays with an ArrayOfString.
        ''' </summary>
        Public Function InsertMonat(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal mon As Quatero.Zeiterfassung.Velbefen.VelbefenService.Monat) As Integer
            Dim inValue As InsertMonatRequest = New InsertMonatRequest()
            inValue.Body = New InsertMonatRequestBody()
            inValue.Body.data = data
            inValue.Body.mon = mon
            Dim retVal As InsertMonatResponse = CType(Me,ServiceSoap).InsertMonat(inValue)
            Return retVal.Body.InsertMonatResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertMonate(ByVal request As InsertMonateRequest) As InsertMonateResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertMonate
            Return MyBase.Channel.InsertMonate(request)
        End Function
        
        ''' <summary>
        ''' Sends Monat() in Body.mons and hands nothing back, so there is no per-record result to
        ''' map to the input. UpdateMonate takes the same array under the same field name, and
        ''' DeleteMonate removes records by an ArrayOfString.
        ''' </summary>
        Public Sub InsertMonate(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal mons() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Monat)
            Dim inValue As InsertMonateRequest = New InsertMonateRequest()
            inValue.Body = New InsertMonateRequestBody()
            inValue.Body.data = data
            inValue.Body.mons = mons
            Dim retVal As InsertMonateResponse = CType(Me,ServiceSoap).InsertMonate(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertBenutzers(ByVal request As InsertBenutzersRequest) As InsertBenutzersResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertBenutzers
            Return MyBase.Channel.InsertBenutzers(request)
        End Function
        
        ''' <summary>
        ''' Sends Benutzer() in Body.bens and returns the ArrayOfString from InsertBenutzersResult.
        ''' GetBenutzer returns the same array type, and UpdateBenutzers sends an array back in the
        ''' same field name.
        ''' </summary>
        Public Function InsertBenutzers(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal bens() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Benutzer) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertBenutzersRequest = New InsertBenutzersRequest()
            inValue.Body = New InsertBenutzersRequestBody()
            inValue.Body.data = data
            inValue.Body.bens = bens
            Dim retVal As InsertBenutzersResponse = CType(Me,ServiceSoap).InsertBenutzers(inValue)
            Return retVal.Body.InsertBenutzersResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertAdressen(ByVal request As InsertAdressenRequest) As InsertAdressenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertAdressen
            Return MyBase.Channel.InsertAdressen(request)
        End Function
        
        ''' <summary>
        ''' Sends Adresse() in Body.adrs and returns an ArrayOfString; UpdateAdressen uses the same
        ''' field name. An empty array is still sent as a full request, because the client does not
        ''' skip the call for it.
        ''' </summary>
        Public Function InsertAdressen(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal adrs() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Adresse) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertAdressenRequest = New InsertAdressenRequest()
            inValue.Body = New InsertAdressenRequestBody()
            inValue.Body.data = data
            inValue.Body.adrs = adrs
            Dim retVal As InsertAdressenResponse = CType(Me,ServiceSoap).InsertAdressen(inValue)
            Return retVal.Body.InsertAdressenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertKunden(ByVal request As InsertKundenRequest) As InsertKundenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertKunden
            Return MyBase.Channel.InsertKunden(request)
        End Function
        
        ''' <summary>
        ''' Sends Kunde() in Body.kunden and returns an ArrayOfString. The array update UpdateKunden
        ''' names its field kunde and the array delete DeleteKunden names it lKunde, so code that
        ''' fills request bodies directly cannot reuse one field name across these three.
        ''' </summary>
        Public Function InsertKunden(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal kunden() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kunde) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertKundenRequest = New InsertKundenRequest()
            inValue.Body = New InsertKundenRequestBody()
            inValue.Body.data = data
            inValue.Body.kunden = kunden
            Dim retVal As InsertKundenResponse = CType(Me,ServiceSoap).InsertKunden(inValue)
            Return retVal.Body.InsertKundenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertProjekte(ByVal request As InsertProjekteRequest) As InsertProjekteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertProjekte
            Return MyBase.Channel.InsertProjekte(request)
        End Function
        
        ''' <summary>
        ''' Sends Projekt() in Body.projekte and returns an ArrayOfString. UpdateProjekte sends the
        ''' same array type under the same field name, so an array built for one call can be passed
        ''' to the other.
        ''' </summary>
        Public Function InsertProjekte(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal projekte() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Projekt) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertProjekteRequest = New InsertProjekteRequest()
            inValue.Body = New InsertProjekteRequestBody()
            inValue.Body.data = data
            inValue.Body.projekte = projekte
            Dim retVal As InsertProjekteResponse = CType(Me,ServiceSoap).InsertProjekte(inValue)
            Return retVal.Body.InsertProjekteResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertKostenstelle(ByVal request As InsertKostenstelleRequest) As InsertKostenstelleResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertKostenstelle
            Return MyBase.Channel.InsertKostenstelle(request)
        End Function
        
        ''' <summary>
        ''' The only insert here whose result is a String: one Kostenstelle goes into Body.k, and
        ''' InsertKostenstelleResult is returned as it stands. Code written for the Integer results
        ''' of the other single inserts cannot be reused for this one unchanged.
        ''' </summary>
        Public Function InsertKostenstelle(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal k As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kostenstelle) As String
            Dim inValue As InsertKostenstelleRequest = New InsertKostenstelleRequest()
            inValue.Body = New InsertKostenstelleRequestBody()
            inValue.Body.data = data
            inValue.Body.k = k
            Dim retVal As InsertKostenstelleResponse = CType(Me,ServiceSoap).InsertKostenstelle(inValue)
            Return retVal.Body.InsertKostenstelleResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertAusloese(ByVal request As InsertAusloeseRequest) As InsertAusloeseResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertAusloese
            Return MyBase.Channel.InsertAusloese(request)
        End Function
        
        ''' <summary>
        ''' Sends one Ausloese in Body.aus and returns an Integer. GetAusloesen, UpdateAusloese and
        ''' DeleteAusloese read, change and remove the same type, and all three write operations use
        ''' the field name aus.
        ''' </summary>
        Public Function InsertAusloese(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal aus As Quatero.Zeiterfassung.Velbefen.VelbefenService.Ausloese) As Integer
            Dim inValue As InsertAusloeseRequest = New InsertAusloeseRequest()
            inValue.Body = New InsertAusloeseRequestBody()
            inValue.Body.data = data
            inValue.Body.aus = aus
            Dim retVal As InsertAusloeseResponse = CType(Me,ServiceSoap).InsertAusloese(inValue)
            Return retVal.Body.InsertAusloeseResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertFahrtkosten(ByVal request As InsertFahrtkostenRequest) As InsertFahrtkostenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertFahrtkosten
            Return MyBase.Channel.InsertFahrtkosten(request)
        End Function
        
        ''' <summary>
        ''' Sends one Fahrtkosten record in Body.fk and returns an Integer. GetFahrtkosten,
        ''' UpdateFahrtkosten and DeleteFahrtkosten use the same type, and the two writes use the
        ''' same body field name.
        ''' </summary>
        Public Function InsertFahrtkosten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal fk As Quatero.Zeiterfassung.Velbefen.VelbefenService.Fahrtkosten) As Integer
            Dim inValue As InsertFahrtkostenRequest = New InsertFahrtkostenRequest()
            inValue.Body = New InsertFahrtkostenRequestBody()
            inValue.Body.data = data
            inValue.Body.fk = fk
            Dim retVal As InsertFahrtkostenResponse = CType(Me,ServiceSoap).InsertFahrtkosten(inValue)
            Return retVal.Body.InsertFahrtkostenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertMaschine(ByVal request As InsertMaschineRequest) As InsertMaschineResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertMaschine
            Return MyBase.Channel.InsertMaschine(request)
        End Function
        
        ''' <summary>
        ''' Sends one Maschine in Body.ma and returns an Integer. The matching read operation is
        ''' named GetMaschienen, so a search for all uses of this type has to include that name too.
        ''' </summary>
        Public Function InsertMaschine(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ma As Quatero.Zeiterfassung.Velbefen.VelbefenService.Maschine) As Integer
            Dim inValue As InsertMaschineRequest = New InsertMaschineRequest()
            inValue.Body = New InsertMaschineRequestBody()
            inValue.Body.data = data
            inValue.Body.ma = ma
            Dim retVal As InsertMaschineResponse = CType(Me,ServiceSoap).InsertMaschine(inValue)
            Return retVal.Body.InsertMaschineResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertTerminart(ByVal request As InsertTerminartRequest) As InsertTerminartResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertTerminart
            Return MyBase.Channel.InsertTerminart(request)
        End Function
        
        ''' <summary>
        ''' Sends one Terminart in Body.ta and returns an Integer. GetTerminarten returns the array
        ''' type, and UpdateTerminart and DeleteTerminart each take one record in the same field.
        ''' </summary>
        Public Function InsertTerminart(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ta As Quatero.Zeiterfassung.Velbefen.VelbefenService.Terminart) As Integer
            Dim inValue As InsertTerminartRequest = New InsertTerminartRequest()
            inValue.Body = New InsertTerminartRequestBody()
            inValue.Body.data = data
            inValue.Body.ta = ta
            Dim retVal As InsertTerminartResponse = CType(Me,ServiceSoap).InsertTerminart(inValue)
            Return retVal.Body.InsertTerminartResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertAnfahrt(ByVal request As InsertAnfahrtRequest) As InsertAnfahrtResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertAnfahrt
            Return MyBase.Channel.InsertAnfahrt(request)
        End Function
        
        ''' <summary>
        ''' Sends one Anfahrt in Body.anf and returns an Integer. GetAnfahrten, UpdateAnfahrt and
        ''' DeleteAnfahrt complete the operations for the same type, all with one record per write
        ''' call.
        ''' </summary>
        Public Function InsertAnfahrt(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal anf As Quatero.Zeiterfassung.Velbefen.VelbefenService.Anfahrt) As Integer
            Dim inValue As InsertAnfahrtRequest = New InsertAnfahrtRequest()
            inValue.Body = New InsertAnfahrtRequestBody()
            inValue.Body.data = data
            inValue.Body.anf = anf
            Dim retVal As InsertAnfahrtResponse = CType(Me,ServiceSoap).InsertAnfahrt(inValue)
            Return retVal.Body.InsertAnfahrtResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertKFZ(ByVal request As InsertKFZRequest) As InsertKFZResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertKFZ
            Return MyBase.Channel.InsertKFZ(request)
        End Function
        
        ''' <summary>
        ''' Sends one KFZ record in Body.kfz and gets an Integer back. GetKFZ returns KFZ(), and
        ''' UpdateKFZ and DeleteKFZ take one record in the kfz field.
        ''' </summary>
        Public Function InsertKFZ(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal kfz As Quatero.Zeiterfassung.Velbefen.VelbefenService.KFZ) As Integer
            Dim inValue As InsertKFZRequest = New InsertKFZRequest()
            inValue.Body = New InsertKFZRequestBody()
            inValue.Body.data = data
            inValue.Body.kfz = kfz
            Dim retVal As InsertKFZResponse = CType(Me,ServiceSoap).InsertKFZ(inValue)
            Return retVal.Body.InsertKFZResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertADGruppe(ByVal request As InsertADGruppeRequest) As InsertADGruppeResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertADGruppe
            Return MyBase.Channel.InsertADGruppe(request)
        End Function
        
        ''' <summary>
        ''' Sends one Adressgruppen object in Body.adgr and returns an Integer. InsertADGruppen
        ''' sends an array under a different field name, adrgr, and answers with an ArrayOfString.
        ''' </summary>
        Public Function InsertADGruppe(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal adgr As Quatero.Zeiterfassung.Velbefen.VelbefenService.Adressgruppen) As Integer
            Dim inValue As InsertADGruppeRequest = New InsertADGruppeRequest()
            inValue.Body = New InsertADGruppeRequestBody()
            inValue.Body.data = data
            inValue.Body.adgr = adgr
            Dim retVal As InsertADGruppeResponse = CType(Me,ServiceSoap).InsertADGruppe(inValue)
            Return retVal.Body.InsertADGruppeResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertProfil(ByVal request As InsertProfilRequest) As InsertProfilResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertProfil
            Return MyBase.Channel.InsertProfil(request)
        End Function
        
        ''' <summary>
        ''' Sends one Profil in Body.pro and returns an Integer. GetProfil reads one Profil by an
        ''' Integer id and GetProfils returns the whole array. UpdateProfil and DeleteProfil take
        ''' the same single object.
        ''' </summary>
        Public Function InsertProfil(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal pro As Quatero.Zeiterfassung.Velbefen.VelbefenService.Profil) As Integer
            Dim inValue As InsertProfilRequest = New InsertProfilRequest()
            inValue.Body = New InsertProfilRequestBody()
            inValue.Body.data = data
            inValue.Body.pro = pro
            Dim retVal As InsertProfilResponse = CType(Me,ServiceSoap).InsertProfil(inValue)
            Return retVal.Body.InsertProfilResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertTextbaustein(ByVal request As InsertTextbausteinRequest) As InsertTextbausteinResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertTextbaustein
            Return MyBase.Channel.InsertTextbaustein(request)
        End Function
        
        ''' <summary>
        ''' Sends one Textbaustein in Body.tb and returns an Integer. InsertTextbausteine sends lTB
        ''' and gets an ArrayOfString back, and DeleteTextbaustein takes one record in the same tb
        ''' field.
        ''' </summary>
        Public Function InsertTextbaustein(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal tb As Quatero.Zeiterfassung.Velbefen.VelbefenService.Textbaustein) As Integer
            Dim inValue As InsertTextbausteinRequest = New InsertTextbausteinRequest()
            inValue.Body = New InsertTextbausteinRequestBody()
            inValue.Body.data = data
            inValue.Body.tb = tb
            Dim retVal As InsertTextbausteinResponse = CType(Me,ServiceSoap).InsertTextbaustein(inValue)
            Return retVal.Body.InsertTextbausteinResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertMobilesGeraet(ByVal request As InsertMobilesGeraetRequest) As InsertMobilesGeraetResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertMobilesGeraet
            Return MyBase.Channel.InsertMobilesGeraet(request)
        End Function
        
        ''' <summary>
        ''' Sends one MobilesGe in Body.mg and returns an Integer. InsertWebServiceMobilesGeraet
        ''' uses the same field name mg but types it MGWS, so the two body classes are separate even
        ''' though their code reads alike.
        ''' </summary>
        Public Function InsertMobilesGeraet(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal mg As Quatero.Zeiterfassung.Velbefen.VelbefenService.MobilesGe) As Integer
            Dim inValue As InsertMobilesGeraetRequest = New InsertMobilesGeraetRequest()
            inValue.Body = New InsertMobilesGeraetRequestBody()
            inValue.Body.data = data
            inValue.Body.mg = mg
            Dim retVal As InsertMobilesGeraetResponse = CType(Me,ServiceSoap).InsertMobilesGeraet(inValue)
            Return retVal.Body.InsertMobilesGeraetResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertWebServiceMobilesGeraet(ByVal request As InsertWebServiceMobilesGeraetRequest) As InsertWebServiceMobilesGeraetResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertWebServiceMobilesGeraet
            Return MyBase.Channel.InsertWebServiceMobilesGeraet(request)
        End Function
        
        ''' <summary>
        ''' Sends one MGWS in Body.mg and returns an Integer. GetMobGeWS returns MGWS(), UpdateMoGWS
        ''' changes one record in a field called mgws, and DeleteWebServiceMobileGeraete removes an
        ''' array of them.
        ''' </summary>
        Public Function InsertWebServiceMobilesGeraet(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal mg As Quatero.Zeiterfassung.Velbefen.VelbefenService.MGWS) As Integer
            Dim inValue As InsertWebServiceMobilesGeraetRequest = New InsertWebServiceMobilesGeraetRequest()
            inValue.Body = New InsertWebServiceMobilesGeraetRequestBody()
            inValue.Body.data = data
            inValue.Body.mg = mg
            Dim retVal As InsertWebServiceMobilesGeraetResponse = CType(Me,ServiceSoap).InsertWebServiceMobilesGeraet(inValue)
            Return retVal.Body.InsertWebServiceMobilesGeraetResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertIAuftragsZeiten(ByVal request As InsertIAuftragsZeitenRequest) As InsertIAuftragsZeitenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertIAuftragsZeiten
            Return MyBase.Channel.InsertIAuftragsZeiten(request)
        End Function
        
        ''' <summary>
        ''' Sends IAuftragsZeiten() in Body.lIAZ and returns an ArrayOfString. GetIAuftragszeiten
        ''' reads the same type, and UpdateIAzeiten sends an array back under the same lIAZ field.
        ''' </summary>
        Public Function InsertIAuftragsZeiten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lIAZ() As Quatero.Zeiterfassung.Velbefen.VelbefenService.IAuftragsZeiten) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertIAuftragsZeitenRequest = New InsertIAuftragsZeitenRequest()
            inValue.Body = New InsertIAuftragsZeitenRequestBody()
            inValue.Body.data = data
            inValue.Body.lIAZ = lIAZ
            Dim retVal As InsertIAuftragsZeitenResponse = CType(Me,ServiceSoap).InsertIAuftragsZeiten(inValue)
            Return retVal.Body.InsertIAuftragsZeitenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertKostenstellen(ByVal request As InsertKostenstellenRequest) As InsertKostenstellenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertKostenstellen
            Return MyBase.Channel.InsertKostenstellen(request)
        End Function
        
        ''' <summary>
        ''' Array insert of Kostenstelle in lKost, returning an ArrayOfString, while the single
        ''' InsertKostenstelle returns one String; both kinds of result are strings.
        ''' UpdateKostenstellen sends the same array for changes.
        ''' </summary>
        Public Function InsertKostenstellen(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lKost() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kostenstelle) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertKostenstellenRequest = New InsertKostenstellenRequest()
            inValue.Body = New InsertKostenstellenRequestBody()
            inValue.Body.data = data
            inValue.Body.lKost = lKost
            Dim retVal As InsertKostenstellenResponse = CType(Me,ServiceSoap).InsertKostenstellen(inValue)
            Return retVal.Body.InsertKostenstellenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertAZMs(ByVal request As InsertAZMsRequest) As InsertAZMsResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertAZMs
            Return MyBase.Channel.InsertAZMs(request)
        End Function
        
        ''' <summary>
        ''' Sends Arbeitszeitmodell() in Body.lAZM and returns nothing. UpdateAZMs takes the same
        ''' array under the same field name, so an array built once serves both calls.
        ''' </summary>
        Public Sub InsertAZMs(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lAZM() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Arbeitszeitmodell)
            Dim inValue As InsertAZMsRequest = New InsertAZMsRequest()
            inValue.Body = New InsertAZMsRequestBody()
            inValue.Body.data = data
            inValue.Body.lAZM = lAZM
            Dim retVal As InsertAZMsResponse = CType(Me,ServiceSoap).InsertAZMs(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertHaendler(ByVal request As InsertHaendlerRequest) As InsertHaendlerResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertHaendler
            Return MyBase.Channel.InsertHaendler(request)
        End Function
        
        ''' <summary>
        ''' Sends one Haendler in Body.ha and returns an Integer. Haendler records are written one
        ''' per call, so inserting several means several separate requests on the shared channel.
        ''' </summary>
        Public Function InsertHaendler(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ha As Quatero.Zeiterfassung.Velbefen.VelbefenService.Haendler) As Integer
            Dim inValue As InsertHaendlerRequest = New InsertHaendlerRequest()
            inValue.Body = New InsertHaendlerRequestBody()
            inValue.Body.data = data
            inValue.Body.ha = ha
            Dim retVal As InsertHaendlerResponse = CType(Me,ServiceSoap).InsertHaendler(inValue)
            Return retVal.Body.InsertHaendlerResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertMessprotokol(ByVal request As InsertMessprotokolRequest) As InsertMessprotokolResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertMessprotokol
            Return MyBase.Channel.InsertMessprotokol(request)
        End Function
        
        ''' <summary>
        ''' Sends one Messprotokoll in Body.mp and gets an Integer back. Writes of this type take
        ''' single objects only; GetMessprotokolle is the operation that deals in several at once.
        ''' </summary>
        Public Function InsertMessprotokol(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal mp As Quatero.Zeiterfassung.Velbefen.VelbefenService.Messprotokoll) As Integer
            Dim inValue As InsertMessprotokolRequest = New InsertMessprotokolRequest()
            inValue.Body = New InsertMessprotokolRequestBody()
            inValue.Body.data = data
            inValue.Body.mp = mp
            Dim retVal As InsertMessprotokolResponse = CType(Me,ServiceSoap).InsertMessprotokol(inValue)
            Return retVal.Body.InsertMessprotokolResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertChecklisten(ByVal request As InsertChecklistenRequest) As InsertChecklistenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertChecklisten
            Return MyBase.Channel.InsertChecklisten(request)
        End Function
        
        ''' <summary>
        ''' Sends one Checklisten object in Body.cln and returns an Integer. It is not the same as
        ''' InsertCheckliste, which takes Checkliste() and returns an ArrayOfString; the names share
        ''' a stem but the payload types differ.
        ''' </summary>
        Public Function InsertChecklisten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal cln As Quatero.Zeiterfassung.Velbefen.VelbefenService.Checklisten) As Integer
            Dim inValue As InsertChecklistenRequest = New InsertChecklistenRequest()
            inValue.Body = New InsertChecklistenRequestBody()
            inValue.Body.data = data
            inValue.Body.cln = cln
            Dim retVal As InsertChecklistenResponse = CType(Me,ServiceSoap).InsertChecklisten(inValue)
            Return retVal.Body.InsertChecklistenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertVorlage(ByVal request As InsertVorlageRequest) As InsertVorlageResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertVorlage
            Return MyBase.Channel.InsertVorlage(request)
        End Function
        
        ''' <summary>
        ''' Sends one Vorlage in Body.vorlage and returns InsertVorlageResult as an Integer. Update
        ''' and delete take the same single object under the same field name.
        ''' </summary>
        Public Function InsertVorlage(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal vorlage As Quatero.Zeiterfassung.Velbefen.VelbefenService.Vorlage) As Integer
            Dim inValue As InsertVorlageRequest = New InsertVorlageRequest()
            inValue.Body = New InsertVorlageRequestBody()
            inValue.Body.data = data
            inValue.Body.vorlage = vorlage
            Dim retVal As InsertVorlageResponse = CType(Me,ServiceSoap).InsertVorlage(inValue)
            Return retVal.Body.InsertVorlageResult
        End Function
        
        ''' <summary>
        ''' As with every message-level member, the caller of this form receives the whole
        ''' InsertExportZeitenResponse, while the convenience overload gives back nothing at all.
        ''' Code that needs to look at the response has to call this form through the ServiceSoap
        ''' interface or directly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertExportZeiten(ByVal request As InsertExportZeitenRequest) As InsertExportZeitenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertExportZeiten
            Return MyBase.Channel.InsertExportZeiten(request)
        End Function
        
        ''' <summary>
        ''' Sends ZeitE records. The same type comes back from GetEvrovanExportZeiten and is removed
        ''' through DeleteEvrovanZeiten.
        ''' </summary>
        Public Sub InsertExportZeiten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal exportZ() As Quatero.Zeiterfassung.Velbefen.VelbefenService.ZeitE)
            ' Each call allocates its own request and body, so nothing is kept on the client
            ' between calls. The ZeitE array goes into Body.exportZ, and the call returns nothing
            ' to the caller.
            Dim inValue As InsertExportZeitenRequest = New InsertExportZeitenRequest()
            inValue.Body = New InsertExportZeitenRequestBody()
            inValue.Body.data = data
            inValue.Body.exportZ = exportZ
            Dim retVal As InsertExportZeitenResponse = CType(Me,ServiceSoap).InsertExportZeiten(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertKontakt(ByVal request As InsertKontaktRequest) As InsertKontaktResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertKontakt
            Return MyBase.Channel.InsertKontakt(request)
        End Function
        
        ''' <summary>
        ''' Sends one Kontakt in Body.kontakt and returns nothing, unlike InsertKunde, which returns
        ''' an Integer. Kontakt records from GetKontakte fit here directly.
        ''' </summary>
        Public Sub InsertKontakt(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal kontakt As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kontakt)
            Dim inValue As InsertKontaktRequest = New InsertKontaktRequest()
            inValue.Body = New InsertKontaktRequestBody()
            inValue.Body.data = data
            inValue.Body.kontakt = kontakt
            Dim retVal As InsertKontaktResponse = CType(Me,ServiceSoap).InsertKontakt(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertKunde(ByVal request As InsertKundeRequest) As InsertKundeResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertKunde
            Return MyBase.Channel.InsertKunde(request)
        End Function
        
        ''' <summary>
        ''' Sends one Kunde in Body.kunde and returns an Integer. Related reads come in several
        ''' shapes: GetKunden takes a Boolean isFirst and returns an array, while GetKundenIDName,
        ''' GetKundenIDID and GetKundenID each return a Long.
        ''' </summary>
        Public Function InsertKunde(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal kunde As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kunde) As Integer
            Dim inValue As InsertKundeRequest = New InsertKundeRequest()
            inValue.Body = New InsertKundeRequestBody()
            inValue.Body.data = data
            inValue.Body.kunde = kunde
            Dim retVal As InsertKundeResponse = CType(Me,ServiceSoap).InsertKunde(inValue)
            Return retVal.Body.InsertKundeResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertMesswert(ByVal request As InsertMesswertRequest) As InsertMesswertResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertMesswert
            Return MyBase.Channel.InsertMesswert(request)
        End Function
        
        ''' <summary>
        ''' Sends one Messwerte in Body.mw and returns an Integer, while InsertMesswerte, which
        ''' takes an array, returns an ArrayOfString.
        ''' </summary>
        Public Function InsertMesswert(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal mw As Quatero.Zeiterfassung.Velbefen.VelbefenService.Messwerte) As Integer
            Dim inValue As InsertMesswertRequest = New InsertMesswertRequest()
            inValue.Body = New InsertMesswertRequestBody()
            inValue.Body.data = data
            inValue.Body.mw = mw
            Dim retVal As InsertMesswertResponse = CType(Me,ServiceSoap).InsertMesswert(inValue)
            Return retVal.Body.InsertMesswertResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertADGruppen(ByVal request As InsertADGruppenRequest) As InsertADGruppenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertADGruppen
            Return MyBase.Channel.InsertADGruppen(request)
        End Function
        
        ''' <summary>
        ''' Sends Adressgruppen() in Body.adrgr and returns an ArrayOfString. GetAdressgruppen
        ''' returns the same array type, so a list read there can be passed here whole.
        ''' </summary>
        Public Function InsertADGruppen(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal adrgr() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Adressgruppen) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertADGruppenRequest = New InsertADGruppenRequest()
            inValue.Body = New InsertADGruppenRequestBody()
            inValue.Body.data = data
            inValue.Body.adrgr = adrgr
            Dim retVal As InsertADGruppenResponse = CType(Me,ServiceSoap).InsertADGruppen(inValue)
            Return retVal.Body.InsertADGruppenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertTextbausteine(ByVal request As InsertTextbausteineRequest) As InsertTextbausteineResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertTextbausteine
            Return MyBase.Channel.InsertTextbausteine(request)
        End Function
        
        ''' <summary>
        ''' Sends Textbaustein() in lTB and returns an ArrayOfString. UpdateTextbausteine and
        ''' DeleteTextbausteine use the same field name and type, so one array can be passed to
        ''' each.
        ''' </summary>
        Public Function InsertTextbausteine(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lTB() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Textbaustein) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertTextbausteineRequest = New InsertTextbausteineRequest()
            inValue.Body = New InsertTextbausteineRequestBody()
            inValue.Body.data = data
            inValue.Body.lTB = lTB
            Dim retVal As InsertTextbausteineResponse = CType(Me,ServiceSoap).InsertTextbausteine(inValue)
            Return retVal.Body.InsertTextbausteineResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertAZM(ByVal request As InsertAZMRequest) As InsertAZMResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertAZM
            Return MyBase.Channel.InsertAZM(request)
        End Function
        
        ''' <summary>
        ''' Sends a single Arbeitszeitmodell in Body.azm, with no result. Its sibling InsertAZMs
        ''' also returns nothing, so no insert of this type gives a value back to the caller.
        ''' </summary>
        Public Sub InsertAZM(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal azm As Quatero.Zeiterfassung.Velbefen.VelbefenService.Arbeitszeitmodell)
            Dim inValue As InsertAZMRequest = New InsertAZMRequest()
            inValue.Body = New InsertAZMRequestBody()
            inValue.Body.data = data
            inValue.Body.azm = azm
            Dim retVal As InsertAZMResponse = CType(Me,ServiceSoap).InsertAZM(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertArtikels(ByVal request As InsertArtikelsRequest) As InsertArtikelsResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertArtikels
            Return MyBase.Channel.InsertArtikels(request)
        End Function
        
        ''' <summary>
        ''' Sends Artikel() in Body.lArt and returns an ArrayOfString. The field name differs in
        ''' case from UpdateArtikel's lART, but each body class has its own property, so the two do
        ''' not interact.
        ''' </summary>
        Public Function InsertArtikels(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lArt() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Artikel) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertArtikelsRequest = New InsertArtikelsRequest()
            inValue.Body = New InsertArtikelsRequestBody()
            inValue.Body.data = data
            inValue.Body.lArt = lArt
            Dim retVal As InsertArtikelsResponse = CType(Me,ServiceSoap).InsertArtikels(inValue)
            Return retVal.Body.InsertArtikelsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertAufgabe(ByVal request As InsertAufgabeRequest) As InsertAufgabeResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertAufgabe
            Return MyBase.Channel.InsertAufgabe(request)
        End Function
        
        ''' <summary>
        ''' Sends one Aufgabe in Body.aufgabe and returns an Integer. Changes and removals go
        ''' through the array operations UpdateAufgaben and DeleteAufgaben, so a single task is
        ''' changed by wrapping it in a one-element array.
        ''' </summary>
        Public Function InsertAufgabe(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal aufgabe As Quatero.Zeiterfassung.Velbefen.VelbefenService.Aufgabe) As Integer
            Dim inValue As InsertAufgabeRequest = New InsertAufgabeRequest()
            inValue.Body = New InsertAufgabeRequestBody()
            inValue.Body.data = data
            inValue.Body.aufgabe = aufgabe
            Dim retVal As InsertAufgabeResponse = CType(Me,ServiceSoap).InsertAufgabe(inValue)
            Return retVal.Body.InsertAufgabeResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertCheckliste(ByVal request As InsertChecklisteRequest) As InsertChecklisteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertCheckliste
            Return MyBase.Channel.InsertCheckliste(request)
        End Function
        
        ''' <summary>
        ''' The parameter is an array, Checkliste() in lCL, and the result is an ArrayOfString. A
        ''' single record goes through InsertOneCheckliste instead, which returns an Integer.
        ''' </summary>
        Public Function InsertCheckliste(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lCL() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Checkliste) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertChecklisteRequest = New InsertChecklisteRequest()
            inValue.Body = New InsertChecklisteRequestBody()
            inValue.Body.data = data
            inValue.Body.lCL = lCL
            Dim retVal As InsertChecklisteResponse = CType(Me,ServiceSoap).InsertCheckliste(inValue)
            Return retVal.Body.InsertChecklisteResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertKontakte(ByVal request As InsertKontakteRequest) As InsertKontakteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertKontakte
            Return MyBase.Channel.InsertKontakte(request)
        End Function
        
        ''' <summary>
        ''' Sends Kontakt() in lKon, with no result. Since InsertKontakt is also a Sub, no insert of
        ''' Kontakt records returns anything to the caller.
        ''' </summary>
        Public Sub InsertKontakte(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lKon() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kontakt)
            Dim inValue As InsertKontakteRequest = New InsertKontakteRequest()
            inValue.Body = New InsertKontakteRequestBody()
            inValue.Body.data = data
            inValue.Body.lKon = lKon
            Dim retVal As InsertKontakteResponse = CType(Me,ServiceSoap).InsertKontakte(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertMesswerte(ByVal request As InsertMesswerteRequest) As InsertMesswerteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertMesswerte
            Return MyBase.Channel.InsertMesswerte(request)
        End Function
        
        ''' <summary>
        ''' Sends Messwerte() in lMW and returns an ArrayOfString. GetMesswerte returns the same
        ''' array type, and UpdateMesswerte takes it under the same field name.
        ''' </summary>
        Public Function InsertMesswerte(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lMW() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Messwerte) As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
            Dim inValue As InsertMesswerteRequest = New InsertMesswerteRequest()
            inValue.Body = New InsertMesswerteRequestBody()
            inValue.Body.data = data
            inValue.Body.lMW = lMW
            Dim retVal As InsertMesswerteResponse = CType(Me,ServiceSoap).InsertMesswerte(inValue)
            Return retVal.Body.InsertMesswerteResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertOneCheckliste(ByVal request As InsertOneChecklisteRequest) As InsertOneChecklisteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertOneCheckliste
            Return MyBase.Channel.InsertOneCheckliste(request)
        End Function
        
        ''' <summary>
        ''' Sends one Checkliste in Body.cl and gets an Integer back. The array form is
        ''' InsertCheckliste, with lCL as its field.
        ''' </summary>
        Public Function InsertOneCheckliste(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal cl As Quatero.Zeiterfassung.Velbefen.VelbefenService.Checkliste) As Integer
            Dim inValue As InsertOneChecklisteRequest = New InsertOneChecklisteRequest()
            inValue.Body = New InsertOneChecklisteRequestBody()
            inValue.Body.data = data
            inValue.Body.cl = cl
            Dim retVal As InsertOneChecklisteResponse = CType(Me,ServiceSoap).InsertOneCheckliste(inValue)
            Return retVal.Body.InsertOneChecklisteResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertEvrovanAZM(ByVal request As InsertEvrovanAZMRequest) As InsertEvrovanAZMResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertEvrovanAZM
            Return MyBase.Channel.InsertEvrovanAZM(request)
        End Function
        
        ''' <summary>
        ''' Sends AZMI() in Body.lIAZM, with no result. GetImportAZModell returns AZMI() and
        ''' DeleteImportAZModell takes it, while GetEvrovanAZM selects by ArrayOfInt and returns
        ''' Arbeitszeitmodell() rather than AZMI.
        ''' </summary>
        Public Sub InsertEvrovanAZM(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lIAZM() As Quatero.Zeiterfassung.Velbefen.VelbefenService.AZMI)
            Dim inValue As InsertEvrovanAZMRequest = New InsertEvrovanAZMRequest()
            inValue.Body = New InsertEvrovanAZMRequestBody()
            inValue.Body.data = data
            inValue.Body.lIAZM = lIAZM
            Dim retVal As InsertEvrovanAZMResponse = CType(Me,ServiceSoap).InsertEvrovanAZM(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertEvrovanBSDaten(ByVal request As InsertEvrovanBSDatenRequest) As InsertEvrovanBSDatenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertEvrovanBSDaten
            Return MyBase.Channel.InsertEvrovanBSDaten(request)
        End Function
        
        ''' <summary>
        ''' Sends BSDaten records. GetEvrovanBaustDaten reads them by an ArrayOfString of keys.
        ''' </summary>
        Public Sub InsertEvrovanBSDaten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lBSD() As Quatero.Zeiterfassung.Velbefen.VelbefenService.BSDaten)
            ' Places the BSDaten array in Body.lBSD. The same type is also sent by
            ' UpdateBSDatenAll and UpdateBSDatenVNR and returned by GetBSDaten, while
            ' DeleteBSDaten takes only the Login.
            Dim inValue As InsertEvrovanBSDatenRequest = New InsertEvrovanBSDatenRequest()
            inValue.Body = New InsertEvrovanBSDatenRequestBody()
            inValue.Body.data = data
            inValue.Body.lBSD = lBSD
            Dim retVal As InsertEvrovanBSDatenResponse = CType(Me,ServiceSoap).InsertEvrovanBSDaten(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertEvrovanPersonal(ByVal request As InsertEvrovanPersonalRequest) As InsertEvrovanPersonalResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertEvrovanPersonal
            Return MyBase.Channel.InsertEvrovanPersonal(request)
        End Function
        
        ''' <summary>
        ''' Sends PersI() in Body.lPI, with no result. GetPersonalImport returns PersI() and
        ''' DeletePersI takes it, while DeleteEvrovanPersonal selects by ArrayOfInt.
        ''' </summary>
        Public Sub InsertEvrovanPersonal(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lPI() As Quatero.Zeiterfassung.Velbefen.VelbefenService.PersI)
            Dim inValue As InsertEvrovanPersonalRequest = New InsertEvrovanPersonalRequest()
            inValue.Body = New InsertEvrovanPersonalRequestBody()
            inValue.Body.data = data
            inValue.Body.lPI = lPI
            Dim retVal As InsertEvrovanPersonalResponse = CType(Me,ServiceSoap).InsertEvrovanPersonal(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertEvrovanKostenstelle(ByVal request As InsertEvrovanKostenstelleRequest) As InsertEvrovanKostenstelleResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertEvrovanKostenstelle
            Return MyBase.Channel.InsertEvrovanKostenstelle(request)
        End Function
        
        ''' <summary>
        ''' Sends KoStI() in Body.lKI, with no result. GetImportKostenstellen returns KoStI(), and
        ''' DeleteImportKostenstellen takes it under the same lKI field name.
        ''' </summary>
        Public Sub InsertEvrovanKostenstelle(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lKI() As Quatero.Zeiterfassung.Velbefen.VelbefenService.KoStI)
            Dim inValue As InsertEvrovanKostenstelleRequest = New InsertEvrovanKostenstelleRequest()
            inValue.Body = New InsertEvrovanKostenstelleRequestBody()
            inValue.Body.data = data
            inValue.Body.lKI = lKI
            Dim retVal As InsertEvrovanKostenstelleResponse = CType(Me,ServiceSoap).InsertEvrovanKostenstelle(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertEvrovanTagesAbweichung(ByVal request As InsertEvrovanTagesAbweichungRequest) As InsertEvrovanTagesAbweichungResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertEvrovanTagesAbweichung
            Return MyBase.Channel.InsertEvrovanTagesAbweichung(request)
        End Function
        
        ''' <summary>
        ''' Sends Import_TagesAbweichung records. GetEvrovanTagesAbw returns the different type
        ''' TagesAbweichung, so results cannot be sent back here without conversion.
        ''' </summary>
        Public Sub InsertEvrovanTagesAbweichung(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lITA() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Import_TagesAbweichung)
            ' Sets Body.lITA to the Import_TagesAbweichung array and, like InsertEvrovanZeiten,
            ' returns nothing to the caller.
            Dim inValue As InsertEvrovanTagesAbweichungRequest = New InsertEvrovanTagesAbweichungRequest()
            inValue.Body = New InsertEvrovanTagesAbweichungRequestBody()
            inValue.Body.data = data
            inValue.Body.lITA = lITA
            Dim retVal As InsertEvrovanTagesAbweichungResponse = CType(Me,ServiceSoap).InsertEvrovanTagesAbweichung(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertEvrovanWochenAbweichung(ByVal request As InsertEvrovanWochenAbweichungRequest) As InsertEvrovanWochenAbweichungResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertEvrovanWochenAbweichung
            Return MyBase.Channel.InsertEvrovanWochenAbweichung(request)
        End Function
        
        ''' <summary>
        ''' Sends Import_WochenAbweichung records. GetEvrovanWochenInt returns WochenAbweichung, a
        ''' different type.
        ''' </summary>
        Public Sub InsertEvrovanWochenAbweichung(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lIWA() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Import_WochenAbweichung)
            ' Sets Body.lIWA to the Import_WochenAbweichung array; the request travels with the
            ' Login like every other call, and no result is read back.
            Dim inValue As InsertEvrovanWochenAbweichungRequest = New InsertEvrovanWochenAbweichungRequest()
            inValue.Body = New InsertEvrovanWochenAbweichungRequestBody()
            inValue.Body.data = data
            inValue.Body.lIWA = lIWA
            Dim retVal As InsertEvrovanWochenAbweichungResponse = CType(Me,ServiceSoap).InsertEvrovanWochenAbweichung(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InsertEvrovanZeiten(ByVal request As InsertEvrovanZeitenRequest) As InsertEvrovanZeitenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.InsertEvrovanZeiten
            Return MyBase.Channel.InsertEvrovanZeiten(request)
        End Function
        
        ''' <summary>
        ''' Sends ZeitI() in a field named lTag, with no result. UpdateZeiten also uses a field
        ''' named lTag but types it Tag(), so the two must not be confused when editing either
        ''' request body.
        ''' </summary>
        Public Sub InsertEvrovanZeiten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lTag() As Quatero.Zeiterfassung.Velbefen.VelbefenService.ZeitI)
            Dim inValue As InsertEvrovanZeitenRequest = New InsertEvrovanZeitenRequest()
            inValue.Body = New InsertEvrovanZeitenRequestBody()
            inValue.Body.data = data
            inValue.Body.lTag = lTag
            Dim retVal As InsertEvrovanZeitenResponse = CType(Me,ServiceSoap).InsertEvrovanZeiten(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards GetAuftraegeRequest unchanged. Callers that need the whole response, not just
        ''' the AuftragL array, use this form through the ServiceSoap interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAuftraege(ByVal request As GetAuftraegeRequest) As GetAuftraegeResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetAuftraege
            Return MyBase.Channel.GetAuftraege(request)
        End Function
        
        ''' <summary>
        ''' Sends the Login plus a Date in Body.dt and returns GetAuftraegeResult as AuftragL(). The
        ''' client only forwards the Date and does no date arithmetic of its own. GetZeiten has the
        ''' identical request shape for Tag records.
        ''' </summary>
        Public Function GetAuftraege(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal dt As Date) As Quatero.Zeiterfassung.Velbefen.VelbefenService.AuftragL()
            Dim inValue As GetAuftraegeRequest = New GetAuftraegeRequest()
            inValue.Body = New GetAuftraegeRequestBody()
            inValue.Body.data = data
            inValue.Body.dt = dt
            Dim retVal As GetAuftraegeResponse = CType(Me,ServiceSoap).GetAuftraege(inValue)
            Return retVal.Body.GetAuftraegeResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetZeiten(ByVal request As GetZeitenRequest) As GetZeitenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetZeiten
            Return MyBase.Channel.GetZeiten(request)
        End Function
        
        ''' <summary>
        ''' Takes the Login and a Date and returns Tag(), read from GetZeitenResult. The Tag records
        ''' returned are the type that InsertZeit, InsertZeiten, UpdateZeit and UpdateZeiten take,
        ''' so a day list can be read, edited and written back.
        ''' </summary>
        Public Function GetZeiten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal dt As Date) As Quatero.Zeiterfassung.Velbefen.VelbefenService.Tag()
            Dim inValue As GetZeitenRequest = New GetZeitenRequest()
            inValue.Body = New GetZeitenRequestBody()
            inValue.Body.data = data
            inValue.Body.dt = dt
            Dim retVal As GetZeitenResponse = CType(Me,ServiceSoap).GetZeiten(inValue)
            Return retVal.Body.GetZeitenResult
        End Function
        
        ''' <summary>
        ''' Implements ServiceSoap.GetBSDaten under a different name, so on the class itself the
        ''' name GetBSDaten refers only to the Login overload below. That overload reaches this
        ''' member only through its interface cast, so removing the Implements clause would break
        ''' the interface and the convenience call together. The other members with the
        ''' VelbefenService_ServiceSoap_ prefix follow the same rule.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetBSDaten(ByVal request As GetBSDatenRequest) As GetBSDatenResponse Implements ServiceSoap.GetBSDaten
            Return MyBase.Channel.GetBSDaten(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login, so the request body has a single field. Returns BSDaten();
        ''' GetEvrovanBaustDaten returns the same type, filtered by an ArrayOfString.
        ''' </summary>
        Public Function GetBSDaten(ByVal data As Login) As BSDaten()
            Dim inValue As GetBSDatenRequest = New GetBSDatenRequest()
            inValue.Body = New GetBSDatenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetBSDatenResponse = CType(Me,ServiceSoap).GetBSDaten(inValue)
            Return retVal.Body.GetBSDatenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetAuftragsArtikel(ByVal request As GetAuftragsArtikelRequest) As GetAuftragsArtikelResponse Implements ServiceSoap.GetAuftragsArtikel
            Return MyBase.Channel.GetAuftragsArtikel(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns ArtikelBestell(), the type that InsertABestell,
        ''' InsertABestells, UpdateABest and UpdateABestell send.
        ''' </summary>
        Public Function GetAuftragsArtikel(ByVal data As Login) As ArtikelBestell()
            Dim inValue As GetAuftragsArtikelRequest = New GetAuftragsArtikelRequest()
            inValue.Body = New GetAuftragsArtikelRequestBody()
            inValue.Body.data = data
            Dim retVal As GetAuftragsArtikelResponse = CType(Me,ServiceSoap).GetAuftragsArtikel(inValue)
            Return retVal.Body.GetAuftragsArtikelResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetEinstellungen(ByVal request As GetEinstellungenRequest) As GetEinstellungenResponse Implements ServiceSoap.GetEinstellungen
            Return MyBase.Channel.GetEinstellungen(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns an Einstellungen array. UpdateEinstellung writes back
        ''' one Einstellungen object per call, so changing several settings takes several requests.
        ''' </summary>
        Public Function GetEinstellungen(ByVal data As Login) As Einstellungen()
            Dim inValue As GetEinstellungenRequest = New GetEinstellungenRequest()
            inValue.Body = New GetEinstellungenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetEinstellungenResponse = CType(Me,ServiceSoap).GetEinstellungen(inValue)
            Return retVal.Body.GetEinstellungenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetBenutzer(ByVal request As GetBenutzerRequest) As GetBenutzerResponse Implements ServiceSoap.GetBenutzer
            Return MyBase.Channel.GetBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Benutzer(). Each element fits UpdateBenutzer or
        ''' DeleteBenutzer, and the whole array fits UpdateBenutzers.
        ''' </summary>
        Public Function GetBenutzer(ByVal data As Login) As Benutzer()
            Dim inValue As GetBenutzerRequest = New GetBenutzerRequest()
            inValue.Body = New GetBenutzerRequestBody()
            inValue.Body.data = data
            Dim retVal As GetBenutzerResponse = CType(Me,ServiceSoap).GetBenutzer(inValue)
            Return retVal.Body.GetBenutzerResult
        End Function
        
        ''' <summary>
        ''' Keeps the plain name GetProfil, unlike the prefixed Get members around it, so both
        ''' overloads are visible under one name. VB picks the overload by argument type: a
        ''' GetProfilRequest reaches this member, and a Login with an Integer reaches the one below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetProfil(ByVal request As GetProfilRequest) As GetProfilResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetProfil
            Return MyBase.Channel.GetProfil(request)
        End Function
        
        ''' <summary>
        ''' Unlike the Login-only reads, this adds an Integer id in Body.id and returns one Profil
        ''' rather than an array. The id is passed on unchecked, so zero or a negative value still
        ''' produces a request.
        ''' </summary>
        Public Function GetProfil(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal id As Integer) As Quatero.Zeiterfassung.Velbefen.VelbefenService.Profil
            Dim inValue As GetProfilRequest = New GetProfilRequest()
            inValue.Body = New GetProfilRequestBody()
            inValue.Body.data = data
            inValue.Body.id = id
            Dim retVal As GetProfilResponse = CType(Me,ServiceSoap).GetProfil(inValue)
            Return retVal.Body.GetProfilResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetProfils(ByVal request As GetProfilsRequest) As GetProfilsResponse Implements ServiceSoap.GetProfils
            Return MyBase.Channel.GetProfils(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Profil(), the full set, whereas GetProfil looks up a
        ''' single record by id.
        ''' </summary>
        Public Function GetProfils(ByVal data As Login) As Profil()
            Dim inValue As GetProfilsRequest = New GetProfilsRequest()
            inValue.Body = New GetProfilsRequestBody()
            inValue.Body.data = data
            Dim retVal As GetProfilsResponse = CType(Me,ServiceSoap).GetProfils(inValue)
            Return retVal.Body.GetProfilsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetAufgaben(ByVal request As GetAufgabenRequest) As GetAufgabenResponse Implements ServiceSoap.GetAufgaben
            Return MyBase.Channel.GetAufgaben(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Aufgabe(). UpdateAufgaben and DeleteAufgaben accept the
        ''' whole array back.
        ''' </summary>
        Public Function GetAufgaben(ByVal data As Login) As Aufgabe()
            Dim inValue As GetAufgabenRequest = New GetAufgabenRequest()
            inValue.Body = New GetAufgabenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetAufgabenResponse = CType(Me,ServiceSoap).GetAufgaben(inValue)
            Return retVal.Body.GetAufgabenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetKostenstellen(ByVal request As GetKostenstellenRequest) As GetKostenstellenResponse Implements ServiceSoap.GetKostenstellen
            Return MyBase.Channel.GetKostenstellen(request)
        End Function
        
        ''' <summary>
        ''' Returns Kostenstelle records. GetEvrovanKostenstelle returns the same type selected by
        ''' KoStI records.
        ''' </summary>
        Public Function GetKostenstellen(ByVal data As Login) As Kostenstelle()
            ' Single-field body holding the Login; the result is read from GetKostenstellenResult
            ' and returned without any filtering on this side.
            Dim inValue As GetKostenstellenRequest = New GetKostenstellenRequest()
            inValue.Body = New GetKostenstellenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetKostenstellenResponse = CType(Me,ServiceSoap).GetKostenstellen(inValue)
            Return retVal.Body.GetKostenstellenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetAdressen(ByVal request As GetAdressenRequest) As GetAdressenResponse Implements ServiceSoap.GetAdressen
            Return MyBase.Channel.GetAdressen(request)
        End Function
        
        ''' <summary>
        ''' Returns Adresse records. GetEvrovanPersonal also returns Adresse, selected by an
        ''' ArrayOfInt.
        ''' </summary>
        Public Function GetAdressen(ByVal data As Login) As Adresse()
            ' Only Body.data is set. Compared with GetEvrovanPersonal, no id list is sent, so
            ' nothing on this side narrows the result.
            Dim inValue As GetAdressenRequest = New GetAdressenRequest()
            inValue.Body = New GetAdressenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetAdressenResponse = CType(Me,ServiceSoap).GetAdressen(inValue)
            Return retVal.Body.GetAdressenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetTerminarten(ByVal request As GetTerminartenRequest) As GetTerminartenResponse Implements ServiceSoap.GetTerminarten
            Return MyBase.Channel.GetTerminarten(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Terminart(). Each element goes to UpdateTerminart or
        ''' DeleteTerminart on its own.
        ''' </summary>
        Public Function GetTerminarten(ByVal data As Login) As Terminart()
            Dim inValue As GetTerminartenRequest = New GetTerminartenRequest()
            inValue.Body = New GetTerminartenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetTerminartenResponse = CType(Me,ServiceSoap).GetTerminarten(inValue)
            Return retVal.Body.GetTerminartenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetIAuftragszeiten(ByVal request As GetIAuftragszeitenRequest) As GetIAuftragszeitenResponse Implements ServiceSoap.GetIAuftragszeiten
            Return MyBase.Channel.GetIAuftragszeiten(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns IAuftragsZeiten(), the array type that
        ''' InsertIAuftragsZeiten and UpdateIAzeiten take in lIAZ.
        ''' </summary>
        Public Function GetIAuftragszeiten(ByVal data As Login) As IAuftragsZeiten()
            Dim inValue As GetIAuftragszeitenRequest = New GetIAuftragszeitenRequest()
            inValue.Body = New GetIAuftragszeitenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetIAuftragszeitenResponse = CType(Me,ServiceSoap).GetIAuftragszeiten(inValue)
            Return retVal.Body.GetIAuftragszeitenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetMobileGerate(ByVal request As GetMobileGerateRequest) As GetMobileGerateResponse Implements ServiceSoap.GetMobileGerate
            Return MyBase.Channel.GetMobileGerate(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns MobilesGe(). The read is named GetMobileGerate while
        ''' the writes use the stems MobileGeraete, MobilesGeraet and MobileGe, so a search for
        ''' every caller of this type needs all of them.
        ''' </summary>
        Public Function GetMobileGerate(ByVal data As Login) As MobilesGe()
            Dim inValue As GetMobileGerateRequest = New GetMobileGerateRequest()
            inValue.Body = New GetMobileGerateRequestBody()
            inValue.Body.data = data
            Dim retVal As GetMobileGerateResponse = CType(Me,ServiceSoap).GetMobileGerate(inValue)
            Return retVal.Body.GetMobileGerateResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetAusloesen(ByVal request As GetAusloesenRequest) As GetAusloesenResponse Implements ServiceSoap.GetAusloesen
            Return MyBase.Channel.GetAusloesen(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Ausloese(). Each element can go to UpdateAusloese or
        ''' DeleteAusloese one at a time, since the writes for this type take single records only.
        ''' </summary>
        Public Function GetAusloesen(ByVal data As Login) As Ausloese()
            Dim inValue As GetAusloesenRequest = New GetAusloesenRequest()
            inValue.Body = New GetAusloesenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetAusloesenResponse = CType(Me,ServiceSoap).GetAusloesen(inValue)
            Return retVal.Body.GetAusloesenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetFahrtkosten(ByVal request As GetFahrtkostenRequest) As GetFahrtkostenResponse Implements ServiceSoap.GetFahrtkosten
            Return MyBase.Channel.GetFahrtkosten(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Fahrtkosten(). Writes take one record each, so updating
        ''' n entries costs n round trips.
        ''' </summary>
        Public Function GetFahrtkosten(ByVal data As Login) As Fahrtkosten()
            Dim inValue As GetFahrtkostenRequest = New GetFahrtkostenRequest()
            inValue.Body = New GetFahrtkostenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetFahrtkostenResponse = CType(Me,ServiceSoap).GetFahrtkosten(inValue)
            Return retVal.Body.GetFahrtkostenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetMaschienen(ByVal request As GetMaschienenRequest) As GetMaschienenResponse Implements ServiceSoap.GetMaschienen
            Return MyBase.Channel.GetMaschienen(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Maschine(). Renaming this overload does not affect the
        ''' contract, because the Implements clause sits on the prefixed member above; callers in
        ''' the program use this name, though.
        ''' </summary>
        Public Function GetMaschienen(ByVal data As Login) As Maschine()
            Dim inValue As GetMaschienenRequest = New GetMaschienenRequest()
            inValue.Body = New GetMaschienenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetMaschienenResponse = CType(Me,ServiceSoap).GetMaschienen(inValue)
            Return retVal.Body.GetMaschienenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetKFZ(ByVal request As GetKFZRequest) As GetKFZResponse Implements ServiceSoap.GetKFZ
            Return MyBase.Channel.GetKFZ(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns KFZ(), whose elements go to the single-record UpdateKFZ
        ''' and DeleteKFZ.
        ''' </summary>
        Public Function GetKFZ(ByVal data As Login) As KFZ()
            Dim inValue As GetKFZRequest = New GetKFZRequest()
            inValue.Body = New GetKFZRequestBody()
            inValue.Body.data = data
            Dim retVal As GetKFZResponse = CType(Me,ServiceSoap).GetKFZ(inValue)
            Return retVal.Body.GetKFZResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetTextbausteine(ByVal request As GetTextbausteineRequest) As GetTextbausteineResponse Implements ServiceSoap.GetTextbausteine
            Return MyBase.Channel.GetTextbausteine(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Textbaustein(), which UpdateTextbausteine and
        ''' DeleteTextbausteine accept as a whole.
        ''' </summary>
        Public Function GetTextbausteine(ByVal data As Login) As Textbaustein()
            Dim inValue As GetTextbausteineRequest = New GetTextbausteineRequest()
            inValue.Body = New GetTextbausteineRequestBody()
            inValue.Body.data = data
            Dim retVal As GetTextbausteineResponse = CType(Me,ServiceSoap).GetTextbausteine(inValue)
            Return retVal.Body.GetTextbausteineResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetZulagen(ByVal request As GetZulagenRequest) As GetZulagenResponse Implements ServiceSoap.GetZulagen
            Return MyBase.Channel.GetZulagen(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Zulage(). Zulage is not the parameter type of any write
        ''' operation in this class.
        ''' </summary>
        Public Function GetZulagen(ByVal data As Login) As Zulage()
            Dim inValue As GetZulagenRequest = New GetZulagenRequest()
            inValue.Body = New GetZulagenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetZulagenResponse = CType(Me,ServiceSoap).GetZulagen(inValue)
            Return retVal.Body.GetZulagenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetAnfahrten(ByVal request As GetAnfahrtenRequest) As GetAnfahrtenResponse Implements ServiceSoap.GetAnfahrten
            Return MyBase.Channel.GetAnfahrten(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Anfahrt(). Each element fits InsertAnfahrt,
        ''' UpdateAnfahrt or DeleteAnfahrt, all of which take one record in Body.anf.
        ''' </summary>
        Public Function GetAnfahrten(ByVal data As Login) As Anfahrt()
            Dim inValue As GetAnfahrtenRequest = New GetAnfahrtenRequest()
            inValue.Body = New GetAnfahrtenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetAnfahrtenResponse = CType(Me,ServiceSoap).GetAnfahrten(inValue)
            Return retVal.Body.GetAnfahrtenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetMessprotokolle(ByVal request As GetMessprotokolleRequest) As GetMessprotokolleResponse Implements ServiceSoap.GetMessprotokolle
            Return MyBase.Channel.GetMessprotokolle(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Messprotokoll(), the type of the single-record write
        ''' operations named Messprotokol.
        ''' </summary>
        Public Function GetMessprotokolle(ByVal data As Login) As Messprotokoll()
            Dim inValue As GetMessprotokolleRequest = New GetMessprotokolleRequest()
            inValue.Body = New GetMessprotokolleRequestBody()
            inValue.Body.data = data
            Dim retVal As GetMessprotokolleResponse = CType(Me,ServiceSoap).GetMessprotokolle(inValue)
            Return retVal.Body.GetMessprotokolleResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetMesswerte(ByVal request As GetMesswerteRequest) As GetMesswerteResponse Implements ServiceSoap.GetMesswerte
            Return MyBase.Channel.GetMesswerte(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Messwerte(), which InsertMesswerte and UpdateMesswerte
        ''' accept as a whole array.
        ''' </summary>
        Public Function GetMesswerte(ByVal data As Login) As Messwerte()
            Dim inValue As GetMesswerteRequest = New GetMesswerteRequest()
            inValue.Body = New GetMesswerteRequestBody()
            inValue.Body.data = data
            Dim retVal As GetMesswerteResponse = CType(Me,ServiceSoap).GetMesswerte(inValue)
            Return retVal.Body.GetMesswerteResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetChecklistenVorlagen(ByVal request As GetChecklistenVorlagenRequest) As GetChecklistenVorlagenResponse Implements ServiceSoap.GetChecklistenVorlagen
            Return MyBase.Channel.GetChecklistenVorlagen(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Checklisten(), not Checkliste(). These elements go to
        ''' UpdateChecklisten, InsertChecklisten and DeleteChecklisten, one per call.
        ''' </summary>
        Public Function GetChecklistenVorlagen(ByVal data As Login) As Checklisten()
            Dim inValue As GetChecklistenVorlagenRequest = New GetChecklistenVorlagenRequest()
            inValue.Body = New GetChecklistenVorlagenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetChecklistenVorlagenResponse = CType(Me,ServiceSoap).GetChecklistenVorlagen(inValue)
            Return retVal.Body.GetChecklistenVorlagenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetChecklisten(ByVal request As GetChecklistenRequest) As GetChecklistenResponse Implements ServiceSoap.GetChecklisten
            Return MyBase.Channel.GetChecklisten(request)
        End Function
        
        ''' <summary>
        ''' Returns Checkliste(), a different type from the Checklisten that GetChecklistenVorlagen
        ''' returns. These elements belong to UpdateCheckliste, UpdateChecklisteBenutzer,
        ''' InsertCheckliste and InsertOneCheckliste.
        ''' </summary>
        Public Function GetChecklisten(ByVal data As Login) As Checkliste()
            Dim inValue As GetChecklistenRequest = New GetChecklistenRequest()
            inValue.Body = New GetChecklistenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetChecklistenResponse = CType(Me,ServiceSoap).GetChecklisten(inValue)
            Return retVal.Body.GetChecklistenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetAdressgruppen(ByVal request As GetAdressgruppenRequest) As GetAdressgruppenResponse Implements ServiceSoap.GetAdressgruppen
            Return MyBase.Channel.GetAdressgruppen(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Adressgruppen(), the array type that InsertADGruppen
        ''' takes in adrgr.
        ''' </summary>
        Public Function GetAdressgruppen(ByVal data As Login) As Adressgruppen()
            Dim inValue As GetAdressgruppenRequest = New GetAdressgruppenRequest()
            inValue.Body = New GetAdressgruppenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetAdressgruppenResponse = CType(Me,ServiceSoap).GetAdressgruppen(inValue)
            Return retVal.Body.GetAdressgruppenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetKontakte(ByVal request As GetKontakteRequest) As GetKontakteResponse Implements ServiceSoap.GetKontakte
            Return MyBase.Channel.GetKontakte(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Kontakt(), which can go directly to UpdateKontakte and
        ''' DeleteKontakte.
        ''' </summary>
        Public Function GetKontakte(ByVal data As Login) As Kontakt()
            Dim inValue As GetKontakteRequest = New GetKontakteRequest()
            inValue.Body = New GetKontakteRequestBody()
            inValue.Body.data = data
            Dim retVal As GetKontakteResponse = CType(Me,ServiceSoap).GetKontakte(inValue)
            Return retVal.Body.GetKontakteResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetHaendler(ByVal request As GetHaendlerRequest) As GetHaendlerResponse Implements ServiceSoap.GetHaendler
            Return MyBase.Channel.GetHaendler(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Haendler(). Writes take one Haendler each, so a caller
        ''' loops over the array.
        ''' </summary>
        Public Function GetHaendler(ByVal data As Login) As Haendler()
            Dim inValue As GetHaendlerRequest = New GetHaendlerRequest()
            inValue.Body = New GetHaendlerRequestBody()
            inValue.Body.data = data
            Dim retVal As GetHaendlerResponse = CType(Me,ServiceSoap).GetHaendler(inValue)
            Return retVal.Body.GetHaendlerResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetArtikel(ByVal request As GetArtikelRequest) As GetArtikelResponse Implements ServiceSoap.GetArtikel
            Return MyBase.Channel.GetArtikel(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Artikel(). The array can go straight back to
        ''' UpdateArtikel or DeleteArtikel, and single elements to UpdateOneArtikel or
        ''' DeleteOneArtikel.
        ''' </summary>
        Public Function GetArtikel(ByVal data As Login) As Artikel()
            Dim inValue As GetArtikelRequest = New GetArtikelRequest()
            inValue.Body = New GetArtikelRequestBody()
            inValue.Body.data = data
            Dim retVal As GetArtikelResponse = CType(Me,ServiceSoap).GetArtikel(inValue)
            Return retVal.Body.GetArtikelResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetProjekte(ByVal request As GetProjekteRequest) As GetProjekteResponse Implements ServiceSoap.GetProjekte
            Return MyBase.Channel.GetProjekte(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Projekt(), which UpdateProjekte accepts in its projekte
        ''' field.
        ''' </summary>
        Public Function GetProjekte(ByVal data As Login) As Projekt()
            Dim inValue As GetProjekteRequest = New GetProjekteRequest()
            inValue.Body = New GetProjekteRequestBody()
            inValue.Body.data = data
            Dim retVal As GetProjekteResponse = CType(Me,ServiceSoap).GetProjekte(inValue)
            Return retVal.Body.GetProjekteResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetMobGeWS(ByVal request As GetMobGeWSRequest) As GetMobGeWSResponse Implements ServiceSoap.GetMobGeWS
            Return MyBase.Channel.GetMobGeWS(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns MGWS(), the type of UpdateWebServiceMobileGeraete,
        ''' UpdateMoGWS, InsertWebServiceMobilesGeraet and DeleteWebServiceMobileGeraete.
        ''' </summary>
        Public Function GetMobGeWS(ByVal data As Login) As MGWS()
            Dim inValue As GetMobGeWSRequest = New GetMobGeWSRequest()
            inValue.Body = New GetMobGeWSRequestBody()
            inValue.Body.data = data
            Dim retVal As GetMobGeWSResponse = CType(Me,ServiceSoap).GetMobGeWS(inValue)
            Return retVal.Body.GetMobGeWSResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetVorlagen(ByVal request As GetVorlagenRequest) As GetVorlagenResponse Implements ServiceSoap.GetVorlagen
            Return MyBase.Channel.GetVorlagen(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Vorlage(), for the single-record UpdateVorlage and
        ''' DeleteVorlage.
        ''' </summary>
        Public Function GetVorlagen(ByVal data As Login) As Vorlage()
            Dim inValue As GetVorlagenRequest = New GetVorlagenRequest()
            inValue.Body = New GetVorlagenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetVorlagenResponse = CType(Me,ServiceSoap).GetVorlagen(inValue)
            Return retVal.Body.GetVorlagenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetPersonalImport(ByVal request As GetPersonalImportRequest) As GetPersonalImportResponse Implements ServiceSoap.GetPersonalImport
            Return MyBase.Channel.GetPersonalImport(request)
        End Function
        
        ''' <summary>
        ''' Returns PersI records, the type of InsertEvrovanPersonal and DeletePersI.
        ''' </summary>
        Public Function GetPersonalImport(ByVal data As Login) As PersI()
            ' Only the Login is sent; the PersI array is read from GetPersonalImportResult and
            ' returned without change.
            Dim inValue As GetPersonalImportRequest = New GetPersonalImportRequest()
            inValue.Body = New GetPersonalImportRequestBody()
            inValue.Body.data = data
            Dim retVal As GetPersonalImportResponse = CType(Me,ServiceSoap).GetPersonalImport(inValue)
            Return retVal.Body.GetPersonalImportResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetAZGrunddaten(ByVal request As GetAZGrunddatenRequest) As GetAZGrunddatenResponse Implements ServiceSoap.GetAZGrunddaten
            Return MyBase.Channel.GetAZGrunddaten(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Arbeitszeitmodell(). GetAZBenutzer returns one model of
        ''' the same type, chosen by an Integer azmNr.
        ''' </summary>
        Public Function GetAZGrunddaten(ByVal data As Login) As Arbeitszeitmodell()
            Dim inValue As GetAZGrunddatenRequest = New GetAZGrunddatenRequest()
            inValue.Body = New GetAZGrunddatenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetAZGrunddatenResponse = CType(Me,ServiceSoap).GetAZGrunddaten(inValue)
            Return retVal.Body.GetAZGrunddatenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetAZTage(ByVal request As GetAZTageRequest) As GetAZTageResponse Implements ServiceSoap.GetAZTage
            Return MyBase.Channel.GetAZTage(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Day(). GetAZTageBenutzer returns the same type for one
        ''' azmNr, and DeleteAZMDay takes Day() for removal.
        ''' </summary>
        Public Function GetAZTage(ByVal data As Login) As Day()
            Dim inValue As GetAZTageRequest = New GetAZTageRequest()
            inValue.Body = New GetAZTageRequestBody()
            inValue.Body.data = data
            Dim retVal As GetAZTageResponse = CType(Me,ServiceSoap).GetAZTage(inValue)
            Return retVal.Body.GetAZTageResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetAZUStd(ByVal request As GetAZUStdRequest) As GetAZUStdResponse Implements ServiceSoap.GetAZUStd
            Return MyBase.Channel.GetAZUStd(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns UeberStunden(), an array, whereas GetAZUStdBenutzer
        ''' returns a single UeberStunden for one azmNr. DeleteAZMUSTd removes one.
        ''' </summary>
        Public Function GetAZUStd(ByVal data As Login) As UeberStunden()
            Dim inValue As GetAZUStdRequest = New GetAZUStdRequest()
            inValue.Body = New GetAZUStdRequestBody()
            inValue.Body.data = data
            Dim retVal As GetAZUStdResponse = CType(Me,ServiceSoap).GetAZUStd(inValue)
            Return retVal.Body.GetAZUStdResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetFeiertage(ByVal request As GetFeiertageRequest) As GetFeiertageResponse Implements ServiceSoap.GetFeiertage
            Return MyBase.Channel.GetFeiertage(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Feiertag(). UpdateFeiertage sends an array of the same
        ''' type back in Body.ft.
        ''' </summary>
        Public Function GetFeiertage(ByVal data As Login) As Feiertag()
            Dim inValue As GetFeiertageRequest = New GetFeiertageRequest()
            inValue.Body = New GetFeiertageRequestBody()
            inValue.Body.data = data
            Dim retVal As GetFeiertageResponse = CType(Me,ServiceSoap).GetFeiertage(inValue)
            Return retVal.Body.GetFeiertageResult
        End Function
        
        ''' <summary>
        ''' Keeps the plain name GetKunden, so this request-object form and the overload below share
        ''' one name and are told apart by argument type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetKunden(ByVal request As GetKundenRequest) As GetKundenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetKunden
            Return MyBase.Channel.GetKunden(request)
        End Function
        
        ''' <summary>
        ''' Sends the Login and a Boolean in Body.isFirst and returns Kunde(). The flag is passed
        ''' through untouched: True and False produce two different requests, and the client does
        ''' not change how it reads the result for either value.
        ''' </summary>
        Public Function GetKunden(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal isFirst As Boolean) As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kunde()
            Dim inValue As GetKundenRequest = New GetKundenRequest()
            inValue.Body = New GetKundenRequestBody()
            inValue.Body.data = data
            inValue.Body.isFirst = isFirst
            Dim retVal As GetKundenResponse = CType(Me,ServiceSoap).GetKunden(inValue)
            Return retVal.Body.GetKundenResult
        End Function
        
        ''' <summary>
        ''' Forwards GetImportZeitenRequest unchanged. The interface member it implements is the
        ''' only way the overload below reaches the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetImportZeiten(ByVal request As GetImportZeitenRequest) As GetImportZeitenResponse Implements ServiceSoap.GetImportZeiten
            Return MyBase.Channel.GetImportZeiten(request)
        End Function
        
        ''' <summary>
        ''' Returns ZeitI records, the type of InsertEvrovanZeiten and DeleteImportZeiten.
        ''' </summary>
        Public Function GetImportZeiten(ByVal data As Login) As ZeitI()
            ' Only the Login goes into the body; the ZeitI array comes back through
            ' GetImportZeitenResult.
            Dim inValue As GetImportZeitenRequest = New GetImportZeitenRequest()
            inValue.Body = New GetImportZeitenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetImportZeitenResponse = CType(Me,ServiceSoap).GetImportZeiten(inValue)
            Return retVal.Body.GetImportZeitenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetImportKostenstellen(ByVal request As GetImportKostenstellenRequest) As GetImportKostenstellenResponse Implements ServiceSoap.GetImportKostenstellen
            Return MyBase.Channel.GetImportKostenstellen(request)
        End Function
        
        ''' <summary>
        ''' Returns KoStI records. They can also be passed to GetEvrovanKostenstelle as its lIDs.
        ''' </summary>
        Public Function GetImportKostenstellen(ByVal data As Login) As KoStI()
            ' Single-field request; the KoStI array is returned exactly as received.
            Dim inValue As GetImportKostenstellenRequest = New GetImportKostenstellenRequest()
            inValue.Body = New GetImportKostenstellenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetImportKostenstellenResponse = CType(Me,ServiceSoap).GetImportKostenstellen(inValue)
            Return retVal.Body.GetImportKostenstellenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetImportAZModell(ByVal request As GetImportAZModellRequest) As GetImportAZModellResponse Implements ServiceSoap.GetImportAZModell
            Return MyBase.Channel.GetImportAZModell(request)
        End Function
        
        ''' <summary>
        ''' Returns AZMI records, the type of InsertEvrovanAZM and DeleteImportAZModell.
        ''' </summary>
        Public Function GetImportAZModell(ByVal data As Login) As AZMI()
            ' Sets only Body.data and returns the AZMI array from the response.
            Dim inValue As GetImportAZModellRequest = New GetImportAZModellRequest()
            inValue.Body = New GetImportAZModellRequestBody()
            inValue.Body.data = data
            Dim retVal As GetImportAZModellResponse = CType(Me,ServiceSoap).GetImportAZModell(inValue)
            Return retVal.Body.GetImportAZModellResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetExportZeitID(ByVal request As GetExportZeitIDRequest) As GetExportZeitIDResponse Implements ServiceSoap.GetExportZeitID
            Return MyBase.Channel.GetExportZeitID(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns a Long, which is wider than the Integer results of the
        ''' single inserts. Narrowing it needs a range check: CInt on a value above 2147483647
        ''' raises an OverflowException.
        ''' </summary>
        Public Function GetExportZeitID(ByVal data As Login) As Long
            Dim inValue As GetExportZeitIDRequest = New GetExportZeitIDRequest()
            inValue.Body = New GetExportZeitIDRequestBody()
            inValue.Body.data = data
            Dim retVal As GetExportZeitIDResponse = CType(Me,ServiceSoap).GetExportZeitID(inValue)
            Return retVal.Body.GetExportZeitIDResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetMonate(ByVal request As GetMonateRequest) As GetMonateResponse Implements ServiceSoap.GetMonate
            Return MyBase.Channel.GetMonate(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns Monat(). UpdateMonate and InsertMonate take the array
        ''' back in mons, while DeleteMonate takes an ArrayOfString.
        ''' </summary>
        Public Function GetMonate(ByVal data As Login) As Monat()
            Dim inValue As GetMonateRequest = New GetMonateRequest()
            inValue.Body = New GetMonateRequestBody()
            inValue.Body.data = data
            Dim retVal As GetMonateResponse = CType(Me,ServiceSoap).GetMonate(inValue)
            Return retVal.Body.GetMonateResult
        End Function
        
        ''' <summary>
        ''' Plain-named like GetKunden, so the request-object form and the overload taking a name
        ''' String both appear under GetKundenIDName.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetKundenIDName(ByVal request As GetKundenIDNameRequest) As GetKundenIDNameResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetKundenIDName
            Return MyBase.Channel.GetKundenIDName(request)
        End Function
        
        ''' <summary>
        ''' Sends the Login and a name String in Body.name and returns a Long. Nothing here trims or
        ''' checks the string, so an empty or Nothing name is passed on as given.
        ''' </summary>
        Public Function GetKundenIDName(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal name As String) As Long
            Dim inValue As GetKundenIDNameRequest = New GetKundenIDNameRequest()
            inValue.Body = New GetKundenIDNameRequestBody()
            inValue.Body.data = data
            inValue.Body.name = name
            Dim retVal As GetKundenIDNameResponse = CType(Me,ServiceSoap).GetKundenIDName(inValue)
            Return retVal.Body.GetKundenIDNameResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetKundenIDID(ByVal request As GetKundenIDIDRequest) As GetKundenIDIDResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetKundenIDID
            Return MyBase.Channel.GetKundenIDID(request)
        End Function
        
        ''' <summary>
        ''' Sends an Integer kID and returns a Long. The three GetKundenID operations all return
        ''' Long but send different things: a name, this Integer, or only the Login.
        ''' </summary>
        Public Function GetKundenIDID(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal kID As Integer) As Long
            Dim inValue As GetKundenIDIDRequest = New GetKundenIDIDRequest()
            inValue.Body = New GetKundenIDIDRequestBody()
            inValue.Body.data = data
            inValue.Body.kID = kID
            Dim retVal As GetKundenIDIDResponse = CType(Me,ServiceSoap).GetKundenIDID(inValue)
            Return retVal.Body.GetKundenIDIDResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetKundenID(ByVal request As GetKundenIDRequest) As GetKundenIDResponse Implements ServiceSoap.GetKundenID
            Return MyBase.Channel.GetKundenID(request)
        End Function
        
        ''' <summary>
        ''' Takes only the Login and returns the Long from GetKundenIDResult, with no other input to
        ''' select a record.
        ''' </summary>
        Public Function GetKundenID(ByVal data As Login) As Long
            Dim inValue As GetKundenIDRequest = New GetKundenIDRequest()
            inValue.Body = New GetKundenIDRequestBody()
            inValue.Body.data = data
            Dim retVal As GetKundenIDResponse = CType(Me,ServiceSoap).GetKundenID(inValue)
            Return retVal.Body.GetKundenIDResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAZBenutzer(ByVal request As GetAZBenutzerRequest) As GetAZBenutzerResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetAZBenutzer
            Return MyBase.Channel.GetAZBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Sends the Login and an Integer azmNr in Body.azmNr and returns one Arbeitszeitmodell.
        ''' GetAZTageBenutzer and GetAZUStdBenutzer use the same azmNr field, so one number fetches
        ''' the model, its days and its UeberStunden in three calls.
        ''' </summary>
        Public Function GetAZBenutzer(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal azmNr As Integer) As Quatero.Zeiterfassung.Velbefen.VelbefenService.Arbeitszeitmodell
            Dim inValue As GetAZBenutzerRequest = New GetAZBenutzerRequest()
            inValue.Body = New GetAZBenutzerRequestBody()
            inValue.Body.data = data
            inValue.Body.azmNr = azmNr
            Dim retVal As GetAZBenutzerResponse = CType(Me,ServiceSoap).GetAZBenutzer(inValue)
            Return retVal.Body.GetAZBenutzerResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAZTageBenutzer(ByVal request As GetAZTageBenutzerRequest) As GetAZTageBenutzerResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetAZTageBenutzer
            Return MyBase.Channel.GetAZTageBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Has the same request shape as GetAZBenutzer and returns Day() for the given azmNr; the
        ''' result fits DeleteAZMDay.
        ''' </summary>
        Public Function GetAZTageBenutzer(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal azmNr As Integer) As Quatero.Zeiterfassung.Velbefen.VelbefenService.Day()
            Dim inValue As GetAZTageBenutzerRequest = New GetAZTageBenutzerRequest()
            inValue.Body = New GetAZTageBenutzerRequestBody()
            inValue.Body.data = data
            inValue.Body.azmNr = azmNr
            Dim retVal As GetAZTageBenutzerResponse = CType(Me,ServiceSoap).GetAZTageBenutzer(inValue)
            Return retVal.Body.GetAZTageBenutzerResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAZUStdBenutzer(ByVal request As GetAZUStdBenutzerRequest) As GetAZUStdBenutzerResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetAZUStdBenutzer
            Return MyBase.Channel.GetAZUStdBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Has the same request shape again, but returns a single UeberStunden rather than an
        ''' array; that object fits DeleteAZMUSTd directly.
        ''' </summary>
        Public Function GetAZUStdBenutzer(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal azmNr As Integer) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UeberStunden
            Dim inValue As GetAZUStdBenutzerRequest = New GetAZUStdBenutzerRequest()
            inValue.Body = New GetAZUStdBenutzerRequestBody()
            inValue.Body.data = data
            inValue.Body.azmNr = azmNr
            Dim retVal As GetAZUStdBenutzerResponse = CType(Me,ServiceSoap).GetAZUStdBenutzer(inValue)
            Return retVal.Body.GetAZUStdBenutzerResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_GetEvrovanExportZeiten(ByVal request As GetEvrovanExportZeitenRequest) As GetEvrovanExportZeitenResponse Implements ServiceSoap.GetEvrovanExportZeiten
            Return MyBase.Channel.GetEvrovanExportZeiten(request)
        End Function
        
        ''' <summary>
        ''' Returns ZeitE records, the type that InsertExportZeiten and DeleteEvrovanZeiten take.
        ''' </summary>
        Public Function GetEvrovanExportZeiten(ByVal data As Login) As ZeitE()
            ' Only the Login is sent; the ZeitE array is returned as the service produced it.
            Dim inValue As GetEvrovanExportZeitenRequest = New GetEvrovanExportZeitenRequest()
            inValue.Body = New GetEvrovanExportZeitenRequestBody()
            inValue.Body.data = data
            Dim retVal As GetEvrovanExportZeitenResponse = CType(Me,ServiceSoap).GetEvrovanExportZeiten(inValue)
            Return retVal.Body.GetEvrovanExportZeitenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetEvrovanPersonal(ByVal request As GetEvrovanPersonalRequest) As GetEvrovanPersonalResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetEvrovanPersonal
            Return MyBase.Channel.GetEvrovanPersonal(request)
        End Function
        
        ''' <summary>
        ''' Sends an ArrayOfInt in Body.lIDs and returns Adresse(), not PersI. The same lIDs field
        ''' name and ArrayOfInt type appear in GetEvrovanAZM, GetEvrovanWochenInt and
        ''' GetEvrovanTagesAbw, so one list object can be built once and passed to each.
        ''' </summary>
        Public Function GetEvrovanPersonal(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lIDs As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfInt) As Quatero.Zeiterfassung.Velbefen.VelbefenService.Adresse()
            Dim inValue As GetEvrovanPersonalRequest = New GetEvrovanPersonalRequest()
            inValue.Body = New GetEvrovanPersonalRequestBody()
            inValue.Body.data = data
            inValue.Body.lIDs = lIDs
            Dim retVal As GetEvrovanPersonalResponse = CType(Me,ServiceSoap).GetEvrovanPersonal(inValue)
            Return retVal.Body.GetEvrovanPersonalResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetEvrovanAZM(ByVal request As GetEvrovanAZMRequest) As GetEvrovanAZMResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetEvrovanAZM
            Return MyBase.Channel.GetEvrovanAZM(request)
        End Function
        
        ''' <summary>
        ''' Sends an ArrayOfInt in lIDs and returns Arbeitszeitmodell(). The result is the general
        ''' model type that UpdateAZMs and UpdateAZM take, not the AZMI records of
        ''' GetImportAZModell.
        ''' </summary>
        Public Function GetEvrovanAZM(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lIDs As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfInt) As Quatero.Zeiterfassung.Velbefen.VelbefenService.Arbeitszeitmodell()
            Dim inValue As GetEvrovanAZMRequest = New GetEvrovanAZMRequest()
            inValue.Body = New GetEvrovanAZMRequestBody()
            inValue.Body.data = data
            inValue.Body.lIDs = lIDs
            Dim retVal As GetEvrovanAZMResponse = CType(Me,ServiceSoap).GetEvrovanAZM(inValue)
            Return retVal.Body.GetEvrovanAZMResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetEvrovanKostenstelle(ByVal request As GetEvrovanKostenstelleRequest) As GetEvrovanKostenstelleResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetEvrovanKostenstelle
            Return MyBase.Channel.GetEvrovanKostenstelle(request)
        End Function
        
        ''' <summary>
        ''' The only lIDs field here that is an array of records, KoStI(), rather than ArrayOfInt or
        ''' ArrayOfString. The KoStI array from GetImportKostenstellen can be passed straight in,
        ''' and the result is Kostenstelle().
        ''' </summary>
        Public Function GetEvrovanKostenstelle(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lIDs() As Quatero.Zeiterfassung.Velbefen.VelbefenService.KoStI) As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kostenstelle()
            Dim inValue As GetEvrovanKostenstelleRequest = New GetEvrovanKostenstelleRequest()
            inValue.Body = New GetEvrovanKostenstelleRequestBody()
            inValue.Body.data = data
            inValue.Body.lIDs = lIDs
            Dim retVal As GetEvrovanKostenstelleResponse = CType(Me,ServiceSoap).GetEvrovanKostenstelle(inValue)
            Return retVal.Body.GetEvrovanKostenstelleResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetEvrovanBaustDaten(ByVal request As GetEvrovanBaustDatenRequest) As GetEvrovanBaustDatenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetEvrovanBaustDaten
            Return MyBase.Channel.GetEvrovanBaustDaten(request)
        End Function
        
        ''' <summary>
        ''' Sends an ArrayOfString in lIDs and returns BSDaten(). UpdateBSDatenVNR also takes an
        ''' ArrayOfString, in oldVNR, and DeleteZeiten and DeleteMonate also select by
        ''' ArrayOfString.
        ''' </summary>
        Public Function GetEvrovanBaustDaten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lIDs As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString) As Quatero.Zeiterfassung.Velbefen.VelbefenService.BSDaten()
            Dim inValue As GetEvrovanBaustDatenRequest = New GetEvrovanBaustDatenRequest()
            inValue.Body = New GetEvrovanBaustDatenRequestBody()
            inValue.Body.data = data
            inValue.Body.lIDs = lIDs
            Dim retVal As GetEvrovanBaustDatenResponse = CType(Me,ServiceSoap).GetEvrovanBaustDaten(inValue)
            Return retVal.Body.GetEvrovanBaustDatenResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetEvrovanWochenInt(ByVal request As GetEvrovanWochenIntRequest) As GetEvrovanWochenIntResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetEvrovanWochenInt
            Return MyBase.Channel.GetEvrovanWochenInt(request)
        End Function
        
        ''' <summary>
        ''' Sends an ArrayOfInt in lIDs and returns WochenAbweichung(). An empty ArrayOfInt is still
        ''' sent as a request; the client does not short-cut it to an empty result.
        ''' </summary>
        Public Function GetEvrovanWochenInt(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lIDs As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfInt) As Quatero.Zeiterfassung.Velbefen.VelbefenService.WochenAbweichung()
            Dim inValue As GetEvrovanWochenIntRequest = New GetEvrovanWochenIntRequest()
            inValue.Body = New GetEvrovanWochenIntRequestBody()
            inValue.Body.data = data
            inValue.Body.lIDs = lIDs
            Dim retVal As GetEvrovanWochenIntResponse = CType(Me,ServiceSoap).GetEvrovanWochenInt(inValue)
            Return retVal.Body.GetEvrovanWochenIntResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetEvrovanTagesAbw(ByVal request As GetEvrovanTagesAbwRequest) As GetEvrovanTagesAbwResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.GetEvrovanTagesAbw
            Return MyBase.Channel.GetEvrovanTagesAbw(request)
        End Function
        
        ''' <summary>
        ''' Has the same request shape as GetEvrovanWochenInt but returns TagesAbweichung(). Both
        ''' take their selection in a field named lIDs of the same type.
        ''' </summary>
        Public Function GetEvrovanTagesAbw(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lIDs As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfInt) As Quatero.Zeiterfassung.Velbefen.VelbefenService.TagesAbweichung()
            Dim inValue As GetEvrovanTagesAbwRequest = New GetEvrovanTagesAbwRequest()
            inValue.Body = New GetEvrovanTagesAbwRequestBody()
            inValue.Body.data = data
            inValue.Body.lIDs = lIDs
            Dim retVal As GetEvrovanTagesAbwResponse = CType(Me,ServiceSoap).GetEvrovanTagesAbw(inValue)
            Return retVal.Body.GetEvrovanTagesAbwResult
        End Function
        
        ''' <summary>
        ''' Delete operations are message-level calls like the others. A failure reaches the caller
        ''' only as an exception, since the convenience form below returns nothing.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteAuftrag(ByVal request As DeleteAuftragRequest) As DeleteAuftragResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteAuftrag
            Return MyBase.Channel.DeleteAuftrag(request)
        End Function
        
        ''' <summary>
        ''' Takes an ArrayOfInt, not AuftragL records, and puts it in Body.id. DeleteABestell also
        ''' takes an ArrayOfInt, but in a field named ids; each body class keeps its own name.
        ''' </summary>
        Public Sub DeleteAuftrag(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal id As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfInt)
            Dim inValue As DeleteAuftragRequest = New DeleteAuftragRequest()
            inValue.Body = New DeleteAuftragRequestBody()
            inValue.Body.data = data
            inValue.Body.id = id
            Dim retVal As DeleteAuftragResponse = CType(Me,ServiceSoap).DeleteAuftrag(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VelbefenService_ServiceSoap_DeleteBSDaten(ByVal request As DeleteBSDatenRequest) As DeleteBSDatenResponse Implements ServiceSoap.DeleteBSDaten
            Return MyBase.Channel.DeleteBSDaten(request)
        End Function
        
        ''' <summary>
        ''' Sends only the Login: the request holds no record or id list, so this call cannot name
        ''' which BSDaten to remove. Its message-level member is the prefixed
        ''' VelbefenService_ServiceSoap_DeleteBSDaten, reached through the cast.
        ''' </summary>
        Public Sub DeleteBSDaten(ByVal data As Login)
            Dim inValue As DeleteBSDatenRequest = New DeleteBSDatenRequest()
            inValue.Body = New DeleteBSDatenRequestBody()
            inValue.Body.data = data
            Dim retVal As DeleteBSDatenResponse = CType(Me,ServiceSoap).DeleteBSDaten(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteABestell(ByVal request As DeleteABestellRequest) As DeleteABestellResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteABestell
            Return MyBase.Channel.DeleteABestell(request)
        End Function
        
        ''' <summary>
        ''' Sends an ArrayOfInt in Body.ids, with no result. GetAuftragsArtikel returns the
        ''' ArtikelBestell records, but this delete takes Integers, not those objects.
        ''' </summary>
        Public Sub DeleteABestell(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ids As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfInt)
            Dim inValue As DeleteABestellRequest = New DeleteABestellRequest()
            inValue.Body = New DeleteABestellRequestBody()
            inValue.Body.data = data
            inValue.Body.ids = ids
            Dim retVal As DeleteABestellResponse = CType(Me,ServiceSoap).DeleteABestell(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteZeit(ByVal request As DeleteZeitRequest) As DeleteZeitResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteZeit
            Return MyBase.Channel.DeleteZeit(request)
        End Function
        
        ''' <summary>
        ''' Sends two Integers, id and pnr, beside the Login. For example, DeleteZeit(login, 7, 3)
        ''' yields Body.id = 7 and Body.pnr = 3 in one request; swapping the arguments would still
        ''' compile and send 3 and 7, since both are Integer.
        ''' </summary>
        Public Sub DeleteZeit(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal id As Integer, ByVal pnr As Integer)
            Dim inValue As DeleteZeitRequest = New DeleteZeitRequest()
            inValue.Body = New DeleteZeitRequestBody()
            inValue.Body.data = data
            inValue.Body.id = id
            inValue.Body.pnr = pnr
            Dim retVal As DeleteZeitResponse = CType(Me,ServiceSoap).DeleteZeit(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteZeiten(ByVal request As DeleteZeitenRequest) As DeleteZeitenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteZeiten
            Return MyBase.Channel.DeleteZeiten(request)
        End Function
        
        ''' <summary>
        ''' The array form of DeleteZeit packs its selection into one ArrayOfString, lIDPNR, instead
        ''' of pairs of Integers. The client forwards the strings unchanged and does not build or
        ''' check their layout.
        ''' </summary>
        Public Sub DeleteZeiten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lIDPNR As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString)
            Dim inValue As DeleteZeitenRequest = New DeleteZeitenRequest()
            inValue.Body = New DeleteZeitenRequestBody()
            inValue.Body.data = data
            inValue.Body.lIDPNR = lIDPNR
            Dim retVal As DeleteZeitenResponse = CType(Me,ServiceSoap).DeleteZeiten(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteMonate(ByVal request As DeleteMonateRequest) As DeleteMonateResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteMonate
            Return MyBase.Channel.DeleteMonate(request)
        End Function
        
        ''' <summary>
        ''' Sends an ArrayOfString in lMon. DeleteMonat takes a Monat object instead, so the single
        ''' and array deletes select records in different ways.
        ''' </summary>
        Public Sub DeleteMonate(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lMon As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString)
            Dim inValue As DeleteMonateRequest = New DeleteMonateRequest()
            inValue.Body = New DeleteMonateRequestBody()
            inValue.Body.data = data
            inValue.Body.lMon = lMon
            Dim retVal As DeleteMonateResponse = CType(Me,ServiceSoap).DeleteMonate(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteBenutzer(ByVal request As DeleteBenutzerRequest) As DeleteBenutzerResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteBenutzer
            Return MyBase.Channel.DeleteBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Sends one Benutzer in Body.ben, the object shape GetBenutzer returns. Removing several
        ''' users takes one call each.
        ''' </summary>
        Public Sub DeleteBenutzer(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ben As Quatero.Zeiterfassung.Velbefen.VelbefenService.Benutzer)
            Dim inValue As DeleteBenutzerRequest = New DeleteBenutzerRequest()
            inValue.Body = New DeleteBenutzerRequestBody()
            inValue.Body.data = data
            inValue.Body.ben = ben
            Dim retVal As DeleteBenutzerResponse = CType(Me,ServiceSoap).DeleteBenutzer(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteAdresse(ByVal request As DeleteAdresseRequest) As DeleteAdresseResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteAdresse
            Return MyBase.Channel.DeleteAdresse(request)
        End Function
        
        ''' <summary>
        ''' Sends one Adresse in Body.adr and returns nothing. Adresse records from GetAdressen or
        ''' GetEvrovanPersonal can be passed here one at a time.
        ''' </summary>
        Public Sub DeleteAdresse(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal adr As Quatero.Zeiterfassung.Velbefen.VelbefenService.Adresse)
            Dim inValue As DeleteAdresseRequest = New DeleteAdresseRequest()
            inValue.Body = New DeleteAdresseRequestBody()
            inValue.Body.data = data
            inValue.Body.adr = adr
            Dim retVal As DeleteAdresseResponse = CType(Me,ServiceSoap).DeleteAdresse(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteArtikel(ByVal request As DeleteArtikelRequest) As DeleteArtikelResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteArtikel
            Return MyBase.Channel.DeleteArtikel(request)
        End Function
        
        ''' <summary>
        ''' Sends Artikel() in Body.lAT, while DeleteOneArtikel removes a single Artikel in
        ''' Body.art. The array from GetArtikel can be filtered and passed here in one request.
        ''' </summary>
        Public Sub DeleteArtikel(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lAT() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Artikel)
            Dim inValue As DeleteArtikelRequest = New DeleteArtikelRequest()
            inValue.Body = New DeleteArtikelRequestBody()
            inValue.Body.data = data
            inValue.Body.lAT = lAT
            Dim retVal As DeleteArtikelResponse = CType(Me,ServiceSoap).DeleteArtikel(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteMonat(ByVal request As DeleteMonatRequest) As DeleteMonatResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteMonat
            Return MyBase.Channel.DeleteMonat(request)
        End Function
        
        ''' <summary>
        ''' A Monat object goes into the body field m. GetMonate supplies such objects, while
        ''' DeleteMonate removes records by strings instead.
        ''' </summary>
        Public Sub DeleteMonat(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal m As Quatero.Zeiterfassung.Velbefen.VelbefenService.Monat)
            Dim inValue As DeleteMonatRequest = New DeleteMonatRequest()
            inValue.Body = New DeleteMonatRequestBody()
            inValue.Body.data = data
            inValue.Body.m = m
            Dim retVal As DeleteMonatResponse = CType(Me,ServiceSoap).DeleteMonat(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeletePersI(ByVal request As DeletePersIRequest) As DeletePersIResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeletePersI
            Return MyBase.Channel.DeletePersI(request)
        End Function
        
        ''' <summary>
        ''' Takes PersI records, the type that GetPersonalImport returns. DeleteEvrovanPersonal
        ''' selects by ArrayOfInt instead.
        ''' </summary>
        Public Sub DeletePersI(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal pers() As Quatero.Zeiterfassung.Velbefen.VelbefenService.PersI)
            ' Sets Body.pers to the PersI array. DeleteEvrovanPersonal also names its field pers
            ' but types it ArrayOfInt, so the two request bodies are not interchangeable.
            Dim inValue As DeletePersIRequest = New DeletePersIRequest()
            inValue.Body = New DeletePersIRequestBody()
            inValue.Body.data = data
            inValue.Body.pers = pers
            Dim retVal As DeletePersIResponse = CType(Me,ServiceSoap).DeletePersI(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteAZMDay(ByVal request As DeleteAZMDayRequest) As DeleteAZMDayResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteAZMDay
            Return MyBase.Channel.DeleteAZMDay(request)
        End Function
        
        ''' <summary>
        ''' Sends Day() in Body.days. GetAZTage and GetAZTageBenutzer return Day(), so their results
        ''' can be filtered and passed here.
        ''' </summary>
        Public Sub DeleteAZMDay(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal days() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Day)
            Dim inValue As DeleteAZMDayRequest = New DeleteAZMDayRequest()
            inValue.Body = New DeleteAZMDayRequestBody()
            inValue.Body.data = data
            inValue.Body.days = days
            Dim retVal As DeleteAZMDayResponse = CType(Me,ServiceSoap).DeleteAZMDay(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteAZMUSTd(ByVal request As DeleteAZMUSTdRequest) As DeleteAZMUSTdResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteAZMUSTd
            Return MyBase.Channel.DeleteAZMUSTd(request)
        End Function
        
        ''' <summary>
        ''' Sends one UeberStunden in Body.uStd. GetAZUStdBenutzer returns a single UeberStunden
        ''' that fits here directly; from GetAZUStd, elements are passed one per call.
        ''' </summary>
        Public Sub DeleteAZMUSTd(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal uStd As Quatero.Zeiterfassung.Velbefen.VelbefenService.UeberStunden)
            Dim inValue As DeleteAZMUSTdRequest = New DeleteAZMUSTdRequest()
            inValue.Body = New DeleteAZMUSTdRequestBody()
            inValue.Body.data = data
            inValue.Body.uStd = uStd
            Dim retVal As DeleteAZMUSTdResponse = CType(Me,ServiceSoap).DeleteAZMUSTd(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteAZM(ByVal request As DeleteAZMRequest) As DeleteAZMResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteAZM
            Return MyBase.Channel.DeleteAZM(request)
        End Function
        
        ''' <summary>
        ''' Sends one Arbeitszeitmodell in Body.azm, the same field name that UpdateAZM and
        ''' InsertAZM use, so one object serves all three.
        ''' </summary>
        Public Sub DeleteAZM(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal azm As Quatero.Zeiterfassung.Velbefen.VelbefenService.Arbeitszeitmodell)
            Dim inValue As DeleteAZMRequest = New DeleteAZMRequest()
            inValue.Body = New DeleteAZMRequestBody()
            inValue.Body.data = data
            inValue.Body.azm = azm
            Dim retVal As DeleteAZMResponse = CType(Me,ServiceSoap).DeleteAZM(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteKostenstelle(ByVal request As DeleteKostenstelleRequest) As DeleteKostenstelleResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteKostenstelle
            Return MyBase.Channel.DeleteKostenstelle(request)
        End Function
        
        ''' <summary>
        ''' Sends one Kostenstelle in the body field k. DeleteImportKostenstellen removes KoStI
        ''' records instead, so the two deletes take different types.
        ''' </summary>
        Public Sub DeleteKostenstelle(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal k As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kostenstelle)
            Dim inValue As DeleteKostenstelleRequest = New DeleteKostenstelleRequest()
            inValue.Body = New DeleteKostenstelleRequestBody()
            inValue.Body.data = data
            inValue.Body.k = k
            Dim retVal As DeleteKostenstelleResponse = CType(Me,ServiceSoap).DeleteKostenstelle(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteAusloese(ByVal request As DeleteAusloeseRequest) As DeleteAusloeseResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteAusloese
            Return MyBase.Channel.DeleteAusloese(request)
        End Function
        
        ''' <summary>
        ''' Sends one Ausloese in Body.aus and returns nothing. The type and field name match
        ''' InsertAusloese and UpdateAusloese.
        ''' </summary>
        Public Sub DeleteAusloese(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal aus As Quatero.Zeiterfassung.Velbefen.VelbefenService.Ausloese)
            Dim inValue As DeleteAusloeseRequest = New DeleteAusloeseRequest()
            inValue.Body = New DeleteAusloeseRequestBody()
            inValue.Body.data = data
            inValue.Body.aus = aus
            Dim retVal As DeleteAusloeseResponse = CType(Me,ServiceSoap).DeleteAusloese(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteFahrtkosten(ByVal request As DeleteFahrtkostenRequest) As DeleteFahrtkostenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteFahrtkosten
            Return MyBase.Channel.DeleteFahrtkosten(request)
        End Function
        
        ''' <summary>
        ''' Sends one Fahrtkosten record. The request shape matches the insert and update for this
        ''' type; only the request class differs.
        ''' </summary>
        Public Sub DeleteFahrtkosten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal fk As Quatero.Zeiterfassung.Velbefen.VelbefenService.Fahrtkosten)
            Dim inValue As DeleteFahrtkostenRequest = New DeleteFahrtkostenRequest()
            inValue.Body = New DeleteFahrtkostenRequestBody()
            inValue.Body.data = data
            inValue.Body.fk = fk
            Dim retVal As DeleteFahrtkostenResponse = CType(Me,ServiceSoap).DeleteFahrtkosten(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteMaschine(ByVal request As DeleteMaschineRequest) As DeleteMaschineResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteMaschine
            Return MyBase.Channel.DeleteMaschine(request)
        End Function
        
        ''' <summary>
        ''' Sends one Maschine in the body field ma; the elements of GetMaschienen fit here one per
        ''' call.
        ''' </summary>
        Public Sub DeleteMaschine(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ma As Quatero.Zeiterfassung.Velbefen.VelbefenService.Maschine)
            Dim inValue As DeleteMaschineRequest = New DeleteMaschineRequest()
            inValue.Body = New DeleteMaschineRequestBody()
            inValue.Body.data = data
            inValue.Body.ma = ma
            Dim retVal As DeleteMaschineResponse = CType(Me,ServiceSoap).DeleteMaschine(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteTerminart(ByVal request As DeleteTerminartRequest) As DeleteTerminartResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteTerminart
            Return MyBase.Channel.DeleteTerminart(request)
        End Function
        
        ''' <summary>
        ''' Sends one Terminart in the body field ta, in the shape returned by GetTerminarten.
        ''' </summary>
        Public Sub DeleteTerminart(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ta As Quatero.Zeiterfassung.Velbefen.VelbefenService.Terminart)
            Dim inValue As DeleteTerminartRequest = New DeleteTerminartRequest()
            inValue.Body = New DeleteTerminartRequestBody()
            inValue.Body.data = data
            inValue.Body.ta = ta
            Dim retVal As DeleteTerminartResponse = CType(Me,ServiceSoap).DeleteTerminart(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteAnfahrt(ByVal request As DeleteAnfahrtRequest) As DeleteAnfahrtResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteAnfahrt
            Return MyBase.Channel.DeleteAnfahrt(request)
        End Function
        
        ''' <summary>
        ''' Sends one Anfahrt in Body.anf. No result comes back, so the caller cannot see from the
        ''' return value whether anything was removed; only an exception from the channel signals
        ''' failure.
        ''' </summary>
        Public Sub DeleteAnfahrt(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal anf As Quatero.Zeiterfassung.Velbefen.VelbefenService.Anfahrt)
            Dim inValue As DeleteAnfahrtRequest = New DeleteAnfahrtRequest()
            inValue.Body = New DeleteAnfahrtRequestBody()
            inValue.Body.data = data
            inValue.Body.anf = anf
            Dim retVal As DeleteAnfahrtResponse = CType(Me,ServiceSoap).DeleteAnfahrt(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteKFZ(ByVal request As DeleteKFZRequest) As DeleteKFZResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteKFZ
            Return MyBase.Channel.DeleteKFZ(request)
        End Function
        
        ''' <summary>
        ''' Sends one KFZ in Body.kfz; elements from GetKFZ fit directly.
        ''' </summary>
        Public Sub DeleteKFZ(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal kfz As Quatero.Zeiterfassung.Velbefen.VelbefenService.KFZ)
            Dim inValue As DeleteKFZRequest = New DeleteKFZRequest()
            inValue.Body = New DeleteKFZRequestBody()
            inValue.Body.data = data
            inValue.Body.kfz = kfz
            Dim retVal As DeleteKFZResponse = CType(Me,ServiceSoap).DeleteKFZ(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteADGruppe(ByVal request As DeleteADGruppeRequest) As DeleteADGruppeResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteADGruppe
            Return MyBase.Channel.DeleteADGruppe(request)
        End Function
        
        ''' <summary>
        ''' Sends one Adressgruppen object in Body.adgr; elements of GetAdressgruppen fit directly.
        ''' </summary>
        Public Sub DeleteADGruppe(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal adgr As Quatero.Zeiterfassung.Velbefen.VelbefenService.Adressgruppen)
            Dim inValue As DeleteADGruppeRequest = New DeleteADGruppeRequest()
            inValue.Body = New DeleteADGruppeRequestBody()
            inValue.Body.data = data
            inValue.Body.adgr = adgr
            Dim retVal As DeleteADGruppeResponse = CType(Me,ServiceSoap).DeleteADGruppe(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteProfil(ByVal request As DeleteProfilRequest) As DeleteProfilResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteProfil
            Return MyBase.Channel.DeleteProfil(request)
        End Function
        
        ''' <summary>
        ''' Sends one Profil in the body field pro; GetProfil returns exactly this shape for a
        ''' single id.
        ''' </summary>
        Public Sub DeleteProfil(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal pro As Quatero.Zeiterfassung.Velbefen.VelbefenService.Profil)
            Dim inValue As DeleteProfilRequest = New DeleteProfilRequest()
            inValue.Body = New DeleteProfilRequestBody()
            inValue.Body.data = data
            inValue.Body.pro = pro
            Dim retVal As DeleteProfilResponse = CType(Me,ServiceSoap).DeleteProfil(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteTextbausteine(ByVal request As DeleteTextbausteineRequest) As DeleteTextbausteineResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteTextbausteine
            Return MyBase.Channel.DeleteTextbausteine(request)
        End Function
        
        ''' <summary>
        ''' Sends Textbaustein() in lTB, while DeleteTextbaustein below removes one record in tb.
        ''' The array from GetTextbausteine fits here as a whole.
        ''' </summary>
        Public Sub DeleteTextbausteine(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lTB() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Textbaustein)
            Dim inValue As DeleteTextbausteineRequest = New DeleteTextbausteineRequest()
            inValue.Body = New DeleteTextbausteineRequestBody()
            inValue.Body.data = data
            inValue.Body.lTB = lTB
            Dim retVal As DeleteTextbausteineResponse = CType(Me,ServiceSoap).DeleteTextbausteine(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteTextbaustein(ByVal request As DeleteTextbausteinRequest) As DeleteTextbausteinResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteTextbaustein
            Return MyBase.Channel.DeleteTextbaustein(request)
        End Function
        
        ''' <summary>
        ''' Sends a single Textbaustein in the body field tb; InsertTextbaustein uses the same field
        ''' name.
        ''' </summary>
        Public Sub DeleteTextbaustein(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal tb As Quatero.Zeiterfassung.Velbefen.VelbefenService.Textbaustein)
            Dim inValue As DeleteTextbausteinRequest = New DeleteTextbausteinRequest()
            inValue.Body = New DeleteTextbausteinRequestBody()
            inValue.Body.data = data
            inValue.Body.tb = tb
            Dim retVal As DeleteTextbausteinResponse = CType(Me,ServiceSoap).DeleteTextbaustein(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteMobileGeraete(ByVal request As DeleteMobileGeraeteRequest) As DeleteMobileGeraeteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteMobileGeraete
            Return MyBase.Channel.DeleteMobileGeraete(request)
        End Function
        
        ''' <summary>
        ''' Sends MobilesGe() in lMG. DeleteWebServiceMobileGeraete also uses lMG, but for MGWS().
        ''' </summary>
        Public Sub DeleteMobileGeraete(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lMG() As Quatero.Zeiterfassung.Velbefen.VelbefenService.MobilesGe)
            Dim inValue As DeleteMobileGeraeteRequest = New DeleteMobileGeraeteRequest()
            inValue.Body = New DeleteMobileGeraeteRequestBody()
            inValue.Body.data = data
            inValue.Body.lMG = lMG
            Dim retVal As DeleteMobileGeraeteResponse = CType(Me,ServiceSoap).DeleteMobileGeraete(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteWebServiceMobileGeraete(ByVal request As DeleteWebServiceMobileGeraeteRequest) As DeleteWebServiceMobileGeraeteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteWebServiceMobileGeraete
            Return MyBase.Channel.DeleteWebServiceMobileGeraete(request)
        End Function
        
        ''' <summary>
        ''' Sends MGWS() in a field named lMG, the same name that DeleteMobileGeraete uses for
        ''' MobilesGe(); the separate request classes keep the two apart.
        ''' </summary>
        Public Sub DeleteWebServiceMobileGeraete(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lMG() As Quatero.Zeiterfassung.Velbefen.VelbefenService.MGWS)
            Dim inValue As DeleteWebServiceMobileGeraeteRequest = New DeleteWebServiceMobileGeraeteRequest()
            inValue.Body = New DeleteWebServiceMobileGeraeteRequestBody()
            inValue.Body.data = data
            inValue.Body.lMG = lMG
            Dim retVal As DeleteWebServiceMobileGeraeteResponse = CType(Me,ServiceSoap).DeleteWebServiceMobileGeraete(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteImportZeiten(ByVal request As DeleteImportZeitenRequest) As DeleteImportZeitenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteImportZeiten
            Return MyBase.Channel.DeleteImportZeiten(request)
        End Function
        
        ''' <summary>
        ''' Sends ZeitI() in lZI. The result of GetImportZeiten fits directly, so reading and then
        ''' deleting needs no conversion.
        ''' </summary>
        Public Sub DeleteImportZeiten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lZI() As Quatero.Zeiterfassung.Velbefen.VelbefenService.ZeitI)
            Dim inValue As DeleteImportZeitenRequest = New DeleteImportZeitenRequest()
            inValue.Body = New DeleteImportZeitenRequestBody()
            inValue.Body.data = data
            inValue.Body.lZI = lZI
            Dim retVal As DeleteImportZeitenResponse = CType(Me,ServiceSoap).DeleteImportZeiten(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteImportKostenstellen(ByVal request As DeleteImportKostenstellenRequest) As DeleteImportKostenstellenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteImportKostenstellen
            Return MyBase.Channel.DeleteImportKostenstellen(request)
        End Function
        
        ''' <summary>
        ''' Sends KoStI() in lKI, the same field name and type that InsertEvrovanKostenstelle uses;
        ''' the GetImportKostenstellen array fits directly.
        ''' </summary>
        Public Sub DeleteImportKostenstellen(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lKI() As Quatero.Zeiterfassung.Velbefen.VelbefenService.KoStI)
            Dim inValue As DeleteImportKostenstellenRequest = New DeleteImportKostenstellenRequest()
            inValue.Body = New DeleteImportKostenstellenRequestBody()
            inValue.Body.data = data
            inValue.Body.lKI = lKI
            Dim retVal As DeleteImportKostenstellenResponse = CType(Me,ServiceSoap).DeleteImportKostenstellen(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteImportAZModell(ByVal request As DeleteImportAZModellRequest) As DeleteImportAZModellResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteImportAZModell
            Return MyBase.Channel.DeleteImportAZModell(request)
        End Function
        
        ''' <summary>
        ''' Sends AZMI() in lAZI. InsertEvrovanAZM names its AZMI field lIAZM, so the field names
        ''' differ between the two bodies.
        ''' </summary>
        Public Sub DeleteImportAZModell(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lAZI() As Quatero.Zeiterfassung.Velbefen.VelbefenService.AZMI)
            Dim inValue As DeleteImportAZModellRequest = New DeleteImportAZModellRequest()
            inValue.Body = New DeleteImportAZModellRequestBody()
            inValue.Body.data = data
            inValue.Body.lAZI = lAZI
            Dim retVal As DeleteImportAZModellResponse = CType(Me,ServiceSoap).DeleteImportAZModell(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteHaendler(ByVal request As DeleteHaendlerRequest) As DeleteHaendlerResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteHaendler
            Return MyBase.Channel.DeleteHaendler(request)
        End Function
        
        ''' <summary>
        ''' Sends one Haendler in the body field ha, the same name that the insert and update for
        ''' this type use.
        ''' </summary>
        Public Sub DeleteHaendler(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ha As Quatero.Zeiterfassung.Velbefen.VelbefenService.Haendler)
            Dim inValue As DeleteHaendlerRequest = New DeleteHaendlerRequest()
            inValue.Body = New DeleteHaendlerRequestBody()
            inValue.Body.data = data
            inValue.Body.ha = ha
            Dim retVal As DeleteHaendlerResponse = CType(Me,ServiceSoap).DeleteHaendler(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteMessprotokol(ByVal request As DeleteMessprotokolRequest) As DeleteMessprotokolResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteMessprotokol
            Return MyBase.Channel.DeleteMessprotokol(request)
        End Function
        
        ''' <summary>
        ''' Sends one Messprotokoll in the body field mp; elements of GetMessprotokolle fit here one
        ''' per call.
        ''' </summary>
        Public Sub DeleteMessprotokol(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal mp As Quatero.Zeiterfassung.Velbefen.VelbefenService.Messprotokoll)
            Dim inValue As DeleteMessprotokolRequest = New DeleteMessprotokolRequest()
            inValue.Body = New DeleteMessprotokolRequestBody()
            inValue.Body.data = data
            inValue.Body.mp = mp
            Dim retVal As DeleteMessprotokolResponse = CType(Me,ServiceSoap).DeleteMessprotokol(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteChecklisten(ByVal request As DeleteChecklistenRequest) As DeleteChecklistenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteChecklisten
            Return MyBase.Channel.DeleteChecklisten(request)
        End Function
        
        ''' <summary>
        ''' Sends one Checklisten object in cln. Elements of GetChecklistenVorlagen fit here, not
        ''' those of GetChecklisten, whose type is Checkliste.
        ''' </summary>
        Public Sub DeleteChecklisten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal cln As Quatero.Zeiterfassung.Velbefen.VelbefenService.Checklisten)
            Dim inValue As DeleteChecklistenRequest = New DeleteChecklistenRequest()
            inValue.Body = New DeleteChecklistenRequestBody()
            inValue.Body.data = data
            inValue.Body.cln = cln
            Dim retVal As DeleteChecklistenResponse = CType(Me,ServiceSoap).DeleteChecklisten(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteVorlage(ByVal request As DeleteVorlageRequest) As DeleteVorlageResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteVorlage
            Return MyBase.Channel.DeleteVorlage(request)
        End Function
        
        ''' <summary>
        ''' Sends one Vorlage; elements of GetVorlagen fit directly, one per call.
        ''' </summary>
        Public Sub DeleteVorlage(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal vorlage As Quatero.Zeiterfassung.Velbefen.VelbefenService.Vorlage)
            Dim inValue As DeleteVorlageRequest = New DeleteVorlageRequest()
            inValue.Body = New DeleteVorlageRequestBody()
            inValue.Body.data = data
            inValue.Body.vorlage = vorlage
            Dim retVal As DeleteVorlageResponse = CType(Me,ServiceSoap).DeleteVorlage(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteKontakt(ByVal request As DeleteKontaktRequest) As DeleteKontaktResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteKontakt
            Return MyBase.Channel.DeleteKontakt(request)
        End Function
        
        ''' <summary>
        ''' Sends one Kontakt, while DeleteKontakte removes an array in lKon.
        ''' </summary>
        Public Sub DeleteKontakt(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal kontakt As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kontakt)
            Dim inValue As DeleteKontaktRequest = New DeleteKontaktRequest()
            inValue.Body = New DeleteKontaktRequestBody()
            inValue.Body.data = data
            inValue.Body.kontakt = kontakt
            Dim retVal As DeleteKontaktResponse = CType(Me,ServiceSoap).DeleteKontakt(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteKunde(ByVal request As DeleteKundeRequest) As DeleteKundeResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteKunde
            Return MyBase.Channel.DeleteKunde(request)
        End Function
        
        ''' <summary>
        ''' Sends one Kunde in Body.kunde, while DeleteKunden removes an array in lKunde.
        ''' </summary>
        Public Sub DeleteKunde(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal kunde As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kunde)
            Dim inValue As DeleteKundeRequest = New DeleteKundeRequest()
            inValue.Body = New DeleteKundeRequestBody()
            inValue.Body.data = data
            inValue.Body.kunde = kunde
            Dim retVal As DeleteKundeResponse = CType(Me,ServiceSoap).DeleteKunde(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteProjekt(ByVal request As DeleteProjektRequest) As DeleteProjektResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteProjekt
            Return MyBase.Channel.DeleteProjekt(request)
        End Function
        
        ''' <summary>
        ''' Sends one Projekt in Body.projekt; elements of GetProjekte fit here one per call.
        ''' </summary>
        Public Sub DeleteProjekt(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal projekt As Quatero.Zeiterfassung.Velbefen.VelbefenService.Projekt)
            Dim inValue As DeleteProjektRequest = New DeleteProjektRequest()
            inValue.Body = New DeleteProjektRequestBody()
            inValue.Body.data = data
            inValue.Body.projekt = projekt
            Dim retVal As DeleteProjektResponse = CType(Me,ServiceSoap).DeleteProjekt(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteAufgaben(ByVal request As DeleteAufgabenRequest) As DeleteAufgabenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteAufgaben
            Return MyBase.Channel.DeleteAufgaben(request)
        End Function
        
        ''' <summary>
        ''' Sends Aufgabe() in lAufg, the array that GetAufgaben returns and UpdateAufgaben takes.
        ''' </summary>
        Public Sub DeleteAufgaben(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lAufg() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Aufgabe)
            Dim inValue As DeleteAufgabenRequest = New DeleteAufgabenRequest()
            inValue.Body = New DeleteAufgabenRequestBody()
            inValue.Body.data = data
            inValue.Body.lAufg = lAufg
            Dim retVal As DeleteAufgabenResponse = CType(Me,ServiceSoap).DeleteAufgaben(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteKunden(ByVal request As DeleteKundenRequest) As DeleteKundenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteKunden
            Return MyBase.Channel.DeleteKunden(request)
        End Function
        
        ''' <summary>
        ''' Sends Kunde() in lKunde; GetKunden returns this array type.
        ''' </summary>
        Public Sub DeleteKunden(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lKunde() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kunde)
            Dim inValue As DeleteKundenRequest = New DeleteKundenRequest()
            inValue.Body = New DeleteKundenRequestBody()
            inValue.Body.data = data
            inValue.Body.lKunde = lKunde
            Dim retVal As DeleteKundenResponse = CType(Me,ServiceSoap).DeleteKunden(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteKontakte(ByVal request As DeleteKontakteRequest) As DeleteKontakteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteKontakte
            Return MyBase.Channel.DeleteKontakte(request)
        End Function
        
        ''' <summary>
        ''' Sends Kontakt() in lKon, the same field name that InsertKontakte and UpdateKontakte use.
        ''' </summary>
        Public Sub DeleteKontakte(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lKon() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kontakt)
            Dim inValue As DeleteKontakteRequest = New DeleteKontakteRequest()
            inValue.Body = New DeleteKontakteRequestBody()
            inValue.Body.data = data
            inValue.Body.lKon = lKon
            Dim retVal As DeleteKontakteResponse = CType(Me,ServiceSoap).DeleteKontakte(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteOneArtikel(ByVal request As DeleteOneArtikelRequest) As DeleteOneArtikelResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteOneArtikel
            Return MyBase.Channel.DeleteOneArtikel(request)
        End Function
        
        ''' <summary>
        ''' Sends one Artikel in the body field art, the name InsertArtikel also uses.
        ''' </summary>
        Public Sub DeleteOneArtikel(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal art As Quatero.Zeiterfassung.Velbefen.VelbefenService.Artikel)
            Dim inValue As DeleteOneArtikelRequest = New DeleteOneArtikelRequest()
            inValue.Body = New DeleteOneArtikelRequestBody()
            inValue.Body.data = data
            inValue.Body.art = art
            Dim retVal As DeleteOneArtikelResponse = CType(Me,ServiceSoap).DeleteOneArtikel(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteEvrovanPersonal(ByVal request As DeleteEvrovanPersonalRequest) As DeleteEvrovanPersonalResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteEvrovanPersonal
            Return MyBase.Channel.DeleteEvrovanPersonal(request)
        End Function
        
        ''' <summary>
        ''' Sends an ArrayOfInt in Body.pers. GetEvrovanPersonal takes the same ArrayOfInt type, but
        ''' in a field named lIDs.
        ''' </summary>
        Public Sub DeleteEvrovanPersonal(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal pers As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfInt)
            Dim inValue As DeleteEvrovanPersonalRequest = New DeleteEvrovanPersonalRequest()
            inValue.Body = New DeleteEvrovanPersonalRequestBody()
            inValue.Body.data = data
            inValue.Body.pers = pers
            Dim retVal As DeleteEvrovanPersonalResponse = CType(Me,ServiceSoap).DeleteEvrovanPersonal(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteEvrovanZeiten(ByVal request As DeleteEvrovanZeitenRequest) As DeleteEvrovanZeitenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.DeleteEvrovanZeiten
            Return MyBase.Channel.DeleteEvrovanZeiten(request)
        End Function
        
        ''' <summary>
        ''' Takes ZeitE records, as returned by GetEvrovanExportZeiten.
        ''' </summary>
        Public Sub DeleteEvrovanZeiten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal z() As Quatero.Zeiterfassung.Velbefen.VelbefenService.ZeitE)
            ' The ZeitE array goes into a field named z, and nothing is returned to the caller.
            Dim inValue As DeleteEvrovanZeitenRequest = New DeleteEvrovanZeitenRequest()
            inValue.Body = New DeleteEvrovanZeitenRequestBody()
            inValue.Body.data = data
            inValue.Body.z = z
            Dim retVal As DeleteEvrovanZeitenResponse = CType(Me,ServiceSoap).DeleteEvrovanZeiten(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards UpdateEinstellungRequest unchanged on the shared channel. A call made after
        ''' another operation has faulted that channel fails here too.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateEinstellung(ByVal request As UpdateEinstellungRequest) As UpdateEinstellungResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateEinstellung
            Return MyBase.Channel.UpdateEinstellung(request)
        End Function
        
        ''' <summary>
        ''' Sends one Einstellungen object in the body field ein. GetEinstellungen returns an array
        ''' of this type, so settings are written back one element per call.
        ''' </summary>
        Public Sub UpdateEinstellung(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ein As Quatero.Zeiterfassung.Velbefen.VelbefenService.Einstellungen)
            Dim inValue As UpdateEinstellungRequest = New UpdateEinstellungRequest()
            inValue.Body = New UpdateEinstellungRequestBody()
            inValue.Body.data = data
            inValue.Body.ein = ein
            Dim retVal As UpdateEinstellungResponse = CType(Me,ServiceSoap).UpdateEinstellung(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateBSDaten(ByVal request As UpdateBSDatenRequest) As UpdateBSDatenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateBSDaten
            Return MyBase.Channel.UpdateBSDaten(request)
        End Function
        
        ''' <summary>
        ''' Sends one BSDaten in bsd. UpdateBSDatenAll sends an array in bsds, and UpdateBSDatenVNR
        ''' adds oldVNR alongside that array.
        ''' </summary>
        Public Sub UpdateBSDaten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal bsd As Quatero.Zeiterfassung.Velbefen.VelbefenService.BSDaten)
            Dim inValue As UpdateBSDatenRequest = New UpdateBSDatenRequest()
            inValue.Body = New UpdateBSDatenRequestBody()
            inValue.Body.data = data
            inValue.Body.bsd = bsd
            Dim retVal As UpdateBSDatenResponse = CType(Me,ServiceSoap).UpdateBSDaten(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateABestell(ByVal request As UpdateABestellRequest) As UpdateABestellResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateABestell
            Return MyBase.Channel.UpdateABestell(request)
        End Function
        
        ''' <summary>
        ''' Sends ArtikelBestell() in a field named ab, the same name UpdateABest uses for a single
        ''' record. GetAuftragsArtikel returns the array this method takes.
        ''' </summary>
        Public Sub UpdateABestell(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ab() As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArtikelBestell)
            Dim inValue As UpdateABestellRequest = New UpdateABestellRequest()
            inValue.Body = New UpdateABestellRequestBody()
            inValue.Body.data = data
            inValue.Body.ab = ab
            Dim retVal As UpdateABestellResponse = CType(Me,ServiceSoap).UpdateABestell(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateZeit(ByVal request As UpdateZeitRequest) As UpdateZeitResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateZeit
            Return MyBase.Channel.UpdateZeit(request)
        End Function
        
        ''' <summary>
        ''' Sends one Tag in Body.tag, the shape InsertZeit also uses. GetZeiten returns Tag() for a
        ''' date, and one element can be passed here.
        ''' </summary>
        Public Sub UpdateZeit(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal tag As Quatero.Zeiterfassung.Velbefen.VelbefenService.Tag)
            Dim inValue As UpdateZeitRequest = New UpdateZeitRequest()
            inValue.Body = New UpdateZeitRequestBody()
            inValue.Body.data = data
            inValue.Body.tag = tag
            Dim retVal As UpdateZeitResponse = CType(Me,ServiceSoap).UpdateZeit(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateZeiten(ByVal request As UpdateZeitenRequest) As UpdateZeitenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateZeiten
            Return MyBase.Channel.UpdateZeiten(request)
        End Function
        
        ''' <summary>
        ''' Sends Tag() in lTag. The array from GetZeiten can be edited and passed back whole in one
        ''' request.
        ''' </summary>
        Public Sub UpdateZeiten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lTag() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Tag)
            Dim inValue As UpdateZeitenRequest = New UpdateZeitenRequest()
            inValue.Body = New UpdateZeitenRequestBody()
            inValue.Body.data = data
            inValue.Body.lTag = lTag
            Dim retVal As UpdateZeitenResponse = CType(Me,ServiceSoap).UpdateZeiten(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateAuftrag(ByVal request As UpdateAuftragRequest) As UpdateAuftragResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateAuftrag
            Return MyBase.Channel.UpdateAuftrag(request)
        End Function
        
        ''' <summary>
        ''' Sends one AuftragL in auf, matching InsertAuftrag, so an order can be inserted and later
        ''' updated through the same field.
        ''' </summary>
        Public Sub UpdateAuftrag(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal auf As Quatero.Zeiterfassung.Velbefen.VelbefenService.AuftragL)
            Dim inValue As UpdateAuftragRequest = New UpdateAuftragRequest()
            inValue.Body = New UpdateAuftragRequestBody()
            inValue.Body.data = data
            inValue.Body.auf = auf
            Dim retVal As UpdateAuftragResponse = CType(Me,ServiceSoap).UpdateAuftrag(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateAuftraege(ByVal request As UpdateAuftraegeRequest) As UpdateAuftraegeResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateAuftraege
            Return MyBase.Channel.UpdateAuftraege(request)
        End Function
        
        ''' <summary>
        ''' Sends AuftragL() in aufs. InsertAuftraege calls its array lAuft, so the field names
        ''' differ between the two.
        ''' </summary>
        Public Sub UpdateAuftraege(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal aufs() As Quatero.Zeiterfassung.Velbefen.VelbefenService.AuftragL)
            Dim inValue As UpdateAuftraegeRequest = New UpdateAuftraegeRequest()
            inValue.Body = New UpdateAuftraegeRequestBody()
            inValue.Body.data = data
            inValue.Body.aufs = aufs
            Dim retVal As UpdateAuftraegeResponse = CType(Me,ServiceSoap).UpdateAuftraege(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateFeiertage(ByVal request As UpdateFeiertageRequest) As UpdateFeiertageResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateFeiertage
            Return MyBase.Channel.UpdateFeiertage(request)
        End Function
        
        ''' <summary>
        ''' Sends Feiertag() in the body field ft. GetFeiertage returns the array, and no other
        ''' write in this class takes this type.
        ''' </summary>
        Public Sub UpdateFeiertage(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ft() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Feiertag)
            Dim inValue As UpdateFeiertageRequest = New UpdateFeiertageRequest()
            inValue.Body = New UpdateFeiertageRequestBody()
            inValue.Body.data = data
            inValue.Body.ft = ft
            Dim retVal As UpdateFeiertageResponse = CType(Me,ServiceSoap).UpdateFeiertage(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateBenutzer(ByVal request As UpdateBenutzerRequest) As UpdateBenutzerResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateBenutzer
            Return MyBase.Channel.UpdateBenutzer(request)
        End Function
        
        ''' <summary>
        ''' Sends one Benutzer in ben, while UpdateBenutzers sends an array in bens.
        ''' </summary>
        Public Sub UpdateBenutzer(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ben As Quatero.Zeiterfassung.Velbefen.VelbefenService.Benutzer)
            Dim inValue As UpdateBenutzerRequest = New UpdateBenutzerRequest()
            inValue.Body = New UpdateBenutzerRequestBody()
            inValue.Body.data = data
            inValue.Body.ben = ben
            Dim retVal As UpdateBenutzerResponse = CType(Me,ServiceSoap).UpdateBenutzer(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateKunden(ByVal request As UpdateKundenRequest) As UpdateKundenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateKunden
            Return MyBase.Channel.UpdateKunden(request)
        End Function
        
        ''' <summary>
        ''' Sends the whole Kunde() array in one request, in a field named kunde: 50 records cost
        ''' one round trip here, against 50 calls of UpdateKunde.
        ''' </summary>
        Public Sub UpdateKunden(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal kunde() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kunde)
            Dim inValue As UpdateKundenRequest = New UpdateKundenRequest()
            inValue.Body = New UpdateKundenRequestBody()
            inValue.Body.data = data
            inValue.Body.kunde = kunde
            Dim retVal As UpdateKundenResponse = CType(Me,ServiceSoap).UpdateKunden(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateMonat(ByVal request As UpdateMonatRequest) As UpdateMonatResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateMonat
            Return MyBase.Channel.UpdateMonat(request)
        End Function
        
        ''' <summary>
        ''' Sends one Monat in mon, matching InsertMonat, so the same object moves between the two.
        ''' </summary>
        Public Sub UpdateMonat(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal mon As Quatero.Zeiterfassung.Velbefen.VelbefenService.Monat)
            Dim inValue As UpdateMonatRequest = New UpdateMonatRequest()
            inValue.Body = New UpdateMonatRequestBody()
            inValue.Body.data = data
            inValue.Body.mon = mon
            Dim retVal As UpdateMonatResponse = CType(Me,ServiceSoap).UpdateMonat(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateMobileGe(ByVal request As UpdateMobileGeRequest) As UpdateMobileGeResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateMobileGe
            Return MyBase.Channel.UpdateMobileGe(request)
        End Function
        
        ''' <summary>
        ''' Sends one MobilesGe in mg, while UpdateMobileGeraete sends an array in lMG.
        ''' </summary>
        Public Sub UpdateMobileGe(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal mg As Quatero.Zeiterfassung.Velbefen.VelbefenService.MobilesGe)
            Dim inValue As UpdateMobileGeRequest = New UpdateMobileGeRequest()
            inValue.Body = New UpdateMobileGeRequestBody()
            inValue.Body.data = data
            inValue.Body.mg = mg
            Dim retVal As UpdateMobileGeResponse = CType(Me,ServiceSoap).UpdateMobileGe(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateMoGWS(ByVal request As UpdateMoGWSRequest) As UpdateMoGWSResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateMoGWS
            Return MyBase.Channel.UpdateMoGWS(request)
        End Function
        
        ''' <summary>
        ''' Sends one MGWS in the body field mgws; UpdateWebServiceMobileGeraete is the array form,
        ''' using lMGWS.
        ''' </summary>
        Public Sub UpdateMoGWS(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal mgws As Quatero.Zeiterfassung.Velbefen.VelbefenService.MGWS)
            Dim inValue As UpdateMoGWSRequest = New UpdateMoGWSRequest()
            inValue.Body = New UpdateMoGWSRequestBody()
            inValue.Body.data = data
            inValue.Body.mgws = mgws
            Dim retVal As UpdateMoGWSResponse = CType(Me,ServiceSoap).UpdateMoGWS(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateMonate(ByVal request As UpdateMonateRequest) As UpdateMonateResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateMonate
            Return MyBase.Channel.UpdateMonate(request)
        End Function
        
        ''' <summary>
        ''' Sends Monat() in mons, the same field and type that InsertMonate uses.
        ''' </summary>
        Public Sub UpdateMonate(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal mons() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Monat)
            Dim inValue As UpdateMonateRequest = New UpdateMonateRequest()
            inValue.Body = New UpdateMonateRequestBody()
            inValue.Body.data = data
            inValue.Body.mons = mons
            Dim retVal As UpdateMonateResponse = CType(Me,ServiceSoap).UpdateMonate(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateAdresse(ByVal request As UpdateAdresseRequest) As UpdateAdresseResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateAdresse
            Return MyBase.Channel.UpdateAdresse(request)
        End Function
        
        ''' <summary>
        ''' Sends one Adresse in adr, while UpdateAdressen sends an array.
        ''' </summary>
        Public Sub UpdateAdresse(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal adr As Quatero.Zeiterfassung.Velbefen.VelbefenService.Adresse)
            Dim inValue As UpdateAdresseRequest = New UpdateAdresseRequest()
            inValue.Body = New UpdateAdresseRequestBody()
            inValue.Body.data = data
            inValue.Body.adr = adr
            Dim retVal As UpdateAdresseResponse = CType(Me,ServiceSoap).UpdateAdresse(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateBenutzers(ByVal request As UpdateBenutzersRequest) As UpdateBenutzersResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateBenutzers
            Return MyBase.Channel.UpdateBenutzers(request)
        End Function
        
        ''' <summary>
        ''' Sends Benutzer() in bens; the array from GetBenutzer fits directly.
        ''' </summary>
        Public Sub UpdateBenutzers(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal bens() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Benutzer)
            Dim inValue As UpdateBenutzersRequest = New UpdateBenutzersRequest()
            inValue.Body = New UpdateBenutzersRequestBody()
            inValue.Body.data = data
            inValue.Body.bens = bens
            Dim retVal As UpdateBenutzersResponse = CType(Me,ServiceSoap).UpdateBenutzers(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateAdressen(ByVal request As UpdateAdressenRequest) As UpdateAdressenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateAdressen
            Return MyBase.Channel.UpdateAdressen(request)
        End Function
        
        ''' <summary>
        ''' Sends Adresse() in adrs, the same field InsertAdressen uses. Adresse arrays from
        ''' GetAdressen and GetEvrovanPersonal both fit.
        ''' </summary>
        Public Sub UpdateAdressen(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal adrs() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Adresse)
            Dim inValue As UpdateAdressenRequest = New UpdateAdressenRequest()
            inValue.Body = New UpdateAdressenRequestBody()
            inValue.Body.data = data
            inValue.Body.adrs = adrs
            Dim retVal As UpdateAdressenResponse = CType(Me,ServiceSoap).UpdateAdressen(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateProjekte(ByVal request As UpdateProjekteRequest) As UpdateProjekteResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateProjekte
            Return MyBase.Channel.UpdateProjekte(request)
        End Function
        
        ''' <summary>
        ''' Sends Projekt() in projekte, matching InsertProjekte.
        ''' </summary>
        Public Sub UpdateProjekte(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal projekte() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Projekt)
            Dim inValue As UpdateProjekteRequest = New UpdateProjekteRequest()
            inValue.Body = New UpdateProjekteRequestBody()
            inValue.Body.data = data
            inValue.Body.projekte = projekte
            Dim retVal As UpdateProjekteResponse = CType(Me,ServiceSoap).UpdateProjekte(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards UpdateBSDatenAllRequest unchanged; the convenience overload below is the usual
        ''' entry point.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateBSDatenAll(ByVal request As UpdateBSDatenAllRequest) As UpdateBSDatenAllResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateBSDatenAll
            Return MyBase.Channel.UpdateBSDatenAll(request)
        End Function
        
        ''' <summary>
        ''' Sends BSDaten() in bsds, the same field name UpdateBSDatenVNR uses. The results of
        ''' GetBSDaten and GetEvrovanBaustDaten fit directly.
        ''' </summary>
        Public Sub UpdateBSDatenAll(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal bsds() As Quatero.Zeiterfassung.Velbefen.VelbefenService.BSDaten)
            Dim inValue As UpdateBSDatenAllRequest = New UpdateBSDatenAllRequest()
            inValue.Body = New UpdateBSDatenAllRequestBody()
            inValue.Body.data = data
            inValue.Body.bsds = bsds
            Dim retVal As UpdateBSDatenAllResponse = CType(Me,ServiceSoap).UpdateBSDatenAll(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateKostenstelle(ByVal request As UpdateKostenstelleRequest) As UpdateKostenstelleResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateKostenstelle
            Return MyBase.Channel.UpdateKostenstelle(request)
        End Function
        
        ''' <summary>
        ''' Sends one Kostenstelle in the body field k, while UpdateKostenstellen sends an array in
        ''' lKost.
        ''' </summary>
        Public Sub UpdateKostenstelle(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal k As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kostenstelle)
            Dim inValue As UpdateKostenstelleRequest = New UpdateKostenstelleRequest()
            inValue.Body = New UpdateKostenstelleRequestBody()
            inValue.Body.data = data
            inValue.Body.k = k
            Dim retVal As UpdateKostenstelleResponse = CType(Me,ServiceSoap).UpdateKostenstelle(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateIAzeiten(ByVal request As UpdateIAzeitenRequest) As UpdateIAzeitenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateIAzeiten
            Return MyBase.Channel.UpdateIAzeiten(request)
        End Function
        
        ''' <summary>
        ''' Sends IAuftragsZeiten() in lIAZ; the result of GetIAuftragszeiten fits directly.
        ''' </summary>
        Public Sub UpdateIAzeiten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lIAZ() As Quatero.Zeiterfassung.Velbefen.VelbefenService.IAuftragsZeiten)
            Dim inValue As UpdateIAzeitenRequest = New UpdateIAzeitenRequest()
            inValue.Body = New UpdateIAzeitenRequestBody()
            inValue.Body.data = data
            inValue.Body.lIAZ = lIAZ
            Dim retVal As UpdateIAzeitenResponse = CType(Me,ServiceSoap).UpdateIAzeiten(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateAusloese(ByVal request As UpdateAusloeseRequest) As UpdateAusloeseResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateAusloese
            Return MyBase.Channel.UpdateAusloese(request)
        End Function
        
        ''' <summary>
        ''' Sends one Ausloese in aus; elements of GetAusloesen go one per call.
        ''' </summary>
        Public Sub UpdateAusloese(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal aus As Quatero.Zeiterfassung.Velbefen.VelbefenService.Ausloese)
            Dim inValue As UpdateAusloeseRequest = New UpdateAusloeseRequest()
            inValue.Body = New UpdateAusloeseRequestBody()
            inValue.Body.data = data
            inValue.Body.aus = aus
            Dim retVal As UpdateAusloeseResponse = CType(Me,ServiceSoap).UpdateAusloese(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateFahrtkosten(ByVal request As UpdateFahrtkostenRequest) As UpdateFahrtkostenResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateFahrtkosten
            Return MyBase.Channel.UpdateFahrtkosten(request)
        End Function
        
        ''' <summary>
        ''' Sends one Fahrtkosten in the body field fk, the same name insert and delete use.
        ''' </summary>
        Public Sub UpdateFahrtkosten(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal fk As Quatero.Zeiterfassung.Velbefen.VelbefenService.Fahrtkosten)
            Dim inValue As UpdateFahrtkostenRequest = New UpdateFahrtkostenRequest()
            inValue.Body = New UpdateFahrtkostenRequestBody()
            inValue.Body.data = data
            inValue.Body.fk = fk
            Dim retVal As UpdateFahrtkostenResponse = CType(Me,ServiceSoap).UpdateFahrtkosten(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateMaschine(ByVal request As UpdateMaschineRequest) As UpdateMaschineResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateMaschine
            Return MyBase.Channel.UpdateMaschine(request)
        End Function
        
        ''' <summary>
        ''' Sends one Maschine in the body field ma, matching InsertMaschine and DeleteMaschine.
        ''' </summary>
        Public Sub UpdateMaschine(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ma As Quatero.Zeiterfassung.Velbefen.VelbefenService.Maschine)
            Dim inValue As UpdateMaschineRequest = New UpdateMaschineRequest()
            inValue.Body = New UpdateMaschineRequestBody()
            inValue.Body.data = data
            inValue.Body.ma = ma
            Dim retVal As UpdateMaschineResponse = CType(Me,ServiceSoap).UpdateMaschine(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateTerminart(ByVal request As UpdateTerminartRequest) As UpdateTerminartResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateTerminart
            Return MyBase.Channel.UpdateTerminart(request)
        End Function
        
        ''' <summary>
        ''' Sends one Terminart in the body field ta, matching the insert and delete for this type.
        ''' </summary>
        Public Sub UpdateTerminart(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ta As Quatero.Zeiterfassung.Velbefen.VelbefenService.Terminart)
            Dim inValue As UpdateTerminartRequest = New UpdateTerminartRequest()
            inValue.Body = New UpdateTerminartRequestBody()
            inValue.Body.data = data
            inValue.Body.ta = ta
            Dim retVal As UpdateTerminartResponse = CType(Me,ServiceSoap).UpdateTerminart(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateAnfahrt(ByVal request As UpdateAnfahrtRequest) As UpdateAnfahrtResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateAnfahrt
            Return MyBase.Channel.UpdateAnfahrt(request)
        End Function
        
        ''' <summary>
        ''' Sends one Anfahrt in anf; elements of GetAnfahrten go one per call.
        ''' </summary>
        Public Sub UpdateAnfahrt(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal anf As Quatero.Zeiterfassung.Velbefen.VelbefenService.Anfahrt)
            Dim inValue As UpdateAnfahrtRequest = New UpdateAnfahrtRequest()
            inValue.Body = New UpdateAnfahrtRequestBody()
            inValue.Body.data = data
            inValue.Body.anf = anf
            Dim retVal As UpdateAnfahrtResponse = CType(Me,ServiceSoap).UpdateAnfahrt(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateKFZ(ByVal request As UpdateKFZRequest) As UpdateKFZResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateKFZ
            Return MyBase.Channel.UpdateKFZ(request)
        End Function
        
        ''' <summary>
        ''' Sends one KFZ in kfz, the same field name insert and delete use.
        ''' </summary>
        Public Sub UpdateKFZ(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal kfz As Quatero.Zeiterfassung.Velbefen.VelbefenService.KFZ)
            Dim inValue As UpdateKFZRequest = New UpdateKFZRequest()
            inValue.Body = New UpdateKFZRequestBody()
            inValue.Body.data = data
            inValue.Body.kfz = kfz
            Dim retVal As UpdateKFZResponse = CType(Me,ServiceSoap).UpdateKFZ(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateADGruppe(ByVal request As UpdateADGruppeRequest) As UpdateADGruppeResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateADGruppe
            Return MyBase.Channel.UpdateADGruppe(request)
        End Function
        
        ''' <summary>
        ''' Sends one Adressgruppen object in adgr; elements of GetAdressgruppen go one per call.
        ''' </summary>
        Public Sub UpdateADGruppe(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal adgr As Quatero.Zeiterfassung.Velbefen.VelbefenService.Adressgruppen)
            Dim inValue As UpdateADGruppeRequest = New UpdateADGruppeRequest()
            inValue.Body = New UpdateADGruppeRequestBody()
            inValue.Body.data = data
            inValue.Body.adgr = adgr
            Dim retVal As UpdateADGruppeResponse = CType(Me,ServiceSoap).UpdateADGruppe(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateProfil(ByVal request As UpdateProfilRequest) As UpdateProfilResponse Implements Quatero.Zeiterfassung.Velbefen.VelbefenService.ServiceSoap.UpdateProfil
            Return MyBase.Channel.UpdateProfil(request)
        End Function
        
        ''' <summary>
        ''' Sends one Profil in pro. Like every other convenience member, it builds a new request
        ''' per call, so concurrent callers do not share request objects.
        ''' </summary>
        Public Sub UpdateProfil(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal pro As Quatero.Zeiterfassung.Velbefen.VelbefenService.Profil)
            Dim inValue As UpdateProfilRequest = New UpdateProfilRequest()
            inValue.Body = New UpdateProfilRequestBody()
            inValue.Body.data = data
            inValue.Body.pro = pro
            Dim retVal As UpdateProfilResponse = CType(Me,ServiceSoap).UpdateProfil(inValue)
        End Sub
    End Class
End Namespace
