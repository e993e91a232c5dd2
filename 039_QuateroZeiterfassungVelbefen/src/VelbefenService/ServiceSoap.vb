' Declares the SOAP client contract for a remote service, as one synchronous operation per remote
' action. The operations fall into update, insert, get and delete families over many kinds of
' records, and many come as singular and plural pairs. Each method takes a single request object
' and returns a single response object, and the call is routed on the server by the literal Action
' string on its attribute. The interface holds no state, and the contract itself imposes no order
' of calls. Any rule about which call must come first lies in the request contents or in the
' service.
Option Strict On
Option Explicit On

Imports System

Namespace VelbefenService
    
    ''' <summary>
    ''' ServiceContract's Namespace qualifies the XML of every message under this contract.
    ''' ConfigurationName is the exact string an endpoint entry in application configuration must
    ''' name as its contract. If the interface is renamed, that string still binds the
    ''' configuration. If the string is changed, every endpoint entry that names it must change too,
    ''' or WCF finds no matching endpoint. GeneratedCode only marks the type as tool-produced and
    ''' has no effect on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen", ConfigurationName:="VelbefenService.ServiceSoap")>  _
    Public Interface ServiceSoap
        
        ''' <summary>
        ''' The Action string is sent with the request, and the service dispatches on it. A method
        ''' name changed in VB but not in the Action still reaches the same remote operation. A
        ''' changed Action reaches a different one, or none. ReplyAction "*" means the client does
        ''' not match the reply against a fixed action URI. Every operation below follows the same
        ''' pattern: the contract namespace, a slash, then the method name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateTextbausteine", ReplyAction:="*")>  _
        Function UpdateTextbausteine(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateTextbausteineRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateTextbausteineResponse
        
        ''' <summary>
        ''' The request type is a whole message object rather than a list of parameters, so the
        ''' fields sent are defined by that type and not by this signature. Adding data to a call
        ''' means changing the request type, not this method.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateMobileGeraete", ReplyAction:="*")>  _
        Function UpdateMobileGeraete(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMobileGeraeteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMobileGeraeteResponse
        
        ''' <summary>
        ''' This operation and UpdateMobileGeraete have separate actions and separate request types.
        ''' A call to one never reaches the other, and a request built for one cannot be passed to
        ''' the other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateWebServiceMobileGeraete", ReplyAction:="*")>  _
        Function UpdateWebServiceMobileGeraete(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateWebServiceMobileGeraeteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateWebServiceMobileGeraeteResponse
        
        ''' <summary>
        ''' The plural UpdateKostenstellen and the singular UpdateKostenstelle further down are
        ''' separate remote operations with their own request types. Choosing between them changes
        ''' which action is sent, not just how many items are carried.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateKostenstellen", ReplyAction:="*")>  _
        Function UpdateKostenstellen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKostenstellenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKostenstellenResponse
        
        ''' <summary>
        ''' UpdateAZMs and the singular UpdateAZM are distinct actions. The trailing "s" is part of
        ''' the literal Action, so the two can't be merged or renamed into one another.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateAZMs", ReplyAction:="*")>  _
        Function UpdateAZMs(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAZMsRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAZMsResponse
        
        ''' <summary>
        ''' Haendler is one of the record kinds that has all four families in this contract:
        ''' UpdateHaendler, InsertHaendler, GetHaendler and DeleteHaendler, each with its own
        ''' action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateHaendler", ReplyAction:="*")>  _
        Function UpdateHaendler(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateHaendlerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateHaendlerResponse
        
        ''' <summary>
        ''' UpdateArtikel and UpdateOneArtikel are separate actions. Several record kinds here carry
        ''' a "One" variant beside the plain name, and each such variant is a distinct remote
        ''' operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateArtikel", ReplyAction:="*")>  _
        Function UpdateArtikel(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateArtikelRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateArtikelResponse
        
        ''' <summary>
        ''' The Action is spelled "UpdateMessprotokol", matching InsertMessprotokol and
        ''' DeleteMessprotokol, while the read is GetMessprotokolle. The service matches Action
        ''' strings exactly, so these spellings must stay as they are.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateMessprotokol", ReplyAction:="*")>  _
        Function UpdateMessprotokol(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMessprotokolRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMessprotokolResponse
        
        ''' <summary>
        ''' Three update actions share this stem: UpdateChecklisten, UpdateCheckliste and
        ''' UpdateChecklisteBenutzer. Each has its own request type, so code that updates checklist
        ''' data has to pick the exact one it needs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateChecklisten", ReplyAction:="*")>  _
        Function UpdateChecklisten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateChecklistenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateChecklistenResponse
        
        ''' <summary>
        ''' Update, insert and delete use the singular "Vorlage", while the read action is the
        ''' plural GetVorlagen. No GetVorlage action exists in this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateVorlage", ReplyAction:="*")>  _
        Function UpdateVorlage(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateVorlageRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateVorlageResponse
        
        ''' <summary>
        ''' UpdateKontakt and UpdateKontakte further down are separate actions. The same singular
        ''' and plural split repeats for Kontakt under insert and delete, so code that handles
        ''' contacts uses two request types for each family.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateKontakt", ReplyAction:="*")>  _
        Function UpdateKontakt(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKontaktRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKontaktResponse
        
        ''' <summary>
        ''' UpdateKunde is the singular form, and UpdateKunden appears later in the contract. Their
        ''' order in the interface has no effect on dispatch, because routing depends only on the
        ''' Action string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateKunde", ReplyAction:="*")>  _
        Function UpdateKunde(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKundeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKundeResponse
        
        ''' <summary>
        ''' UpdateProjekt pairs with UpdateProjekte further down, and InsertProjekt pairs with
        ''' InsertProjekte. The read has only the plural GetProjekte.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateProjekt", ReplyAction:="*")>  _
        Function UpdateProjekt(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateProjektRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateProjektResponse
        
        ''' <summary>
        ''' UpdateMesswert and UpdateMesswerte are separate actions, as are InsertMesswert and
        ''' InsertMesswerte. Reads use GetMesswerte only.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateMesswert", ReplyAction:="*")>  _
        Function UpdateMesswert(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMesswertRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMesswertResponse
        
        ''' <summary>
        ''' The singular checklist update. Its request type differs from the one used by
        ''' UpdateChecklisten above, even though both act on the same stem.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateCheckliste", ReplyAction:="*")>  _
        Function UpdateCheckliste(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateChecklisteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateChecklisteResponse
        
        ''' <summary>
        ''' UpdateABest and UpdateABestell further down are different actions despite the shared
        ''' prefix. Neither is an alias of the other, so shortening or expanding either Action
        ''' string would misroute the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateABest", ReplyAction:="*")>  _
        Function UpdateABest(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateABestRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateABestResponse
        
        ''' <summary>
        ''' The singular counterpart of UpdateAZMs. It is unrelated on the wire to the Evrovan AZM
        ''' operations, which have their own actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateAZM", ReplyAction:="*")>  _
        Function UpdateAZM(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAZMRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAZMResponse
        
        ''' <summary>
        ''' The "One" variant of the article update. Its request and response types are separate
        ''' from UpdateArtikel's, so they are not interchangeable.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateOneArtikel", ReplyAction:="*")>  _
        Function UpdateOneArtikel(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateOneArtikelRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateOneArtikelResponse
        
        ''' <summary>
        ''' The update and delete for this kind use the plural "Aufgaben", while the insert is the
        ''' singular InsertAufgabe. The read is GetAufgaben.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateAufgaben", ReplyAction:="*")>  _
        Function UpdateAufgaben(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAufgabenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAufgabenResponse
        
        ''' <summary>
        ''' A third checklist update, separate from UpdateCheckliste and UpdateChecklisten. Its
        ''' request type is unique to this action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateChecklisteBenutzer", ReplyAction:="*")>  _
        Function UpdateChecklisteBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateChecklisteBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateChecklisteBenutzerResponse
        
        ''' <summary>
        ''' The plural contact update, distinct from UpdateKontakt above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateKontakte", ReplyAction:="*")>  _
        Function UpdateKontakte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKontakteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKontakteResponse
        
        ''' <summary>
        ''' The plural counterpart of UpdateMesswert, with its own request and response types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateMesswerte", ReplyAction:="*")>  _
        Function UpdateMesswerte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMesswerteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMesswerteResponse
        
        ''' <summary>
        ''' Three update actions share the "BSDaten" stem: UpdateBSDatenVNR, UpdateBSDaten and
        ''' UpdateBSDatenAll. Each suffix is part of the literal Action, so they are three separate
        ''' remote operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateBSDatenVNR", ReplyAction:="*")>  _
        Function UpdateBSDatenVNR(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateBSDatenVNRRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateBSDatenVNRResponse
        
        ''' <summary>
        ''' The insert family begins here. Like every method in this interface, the call is
        ''' synchronous: the caller's thread waits for the response or for an exception. No
        ''' FaultContract is declared, so a SOAP fault from the service arrives as an untyped
        ''' FaultException. A lost connection or an expired timeout surfaces as the usual WCF
        ''' communication or timeout exceptions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertZeit", ReplyAction:="*")>  _
        Function InsertZeit(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertZeitRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertZeitResponse
        
        ''' <summary>
        ''' InsertZeiten and InsertZeit are separate actions. Each call is one request and one
        ''' reply, so sending several items through the singular form costs one round trip per item.
        ''' The contract says nothing about whether a plural call is applied all at once.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertZeiten", ReplyAction:="*")>  _
        Function InsertZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertZeitenResponse
        
        ''' <summary>
        ''' InsertABestell has a plural partner, InsertABestells, which appears next. UpdateABestell
        ''' and DeleteABestell exist only in the singular.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertABestell", ReplyAction:="*")>  _
        Function InsertABestell(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertABestellRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertABestellResponse
        
        ''' <summary>
        ''' The plural form adds an "s" to "ABestell". The Action must stay spelled exactly this way
        ''' to reach the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertABestells", ReplyAction:="*")>  _
        Function InsertABestells(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertABestellsRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertABestellsResponse
        
        ''' <summary>
        ''' The plural InsertAuftraege is listed before the singular InsertAuftrag. Their order has
        ''' no effect on routing. The delete family has only the singular DeleteAuftrag.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertAuftraege", ReplyAction:="*")>  _
        Function InsertAuftraege(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAuftraegeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAuftraegeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertAuftrag", ReplyAction:="*")>  _
        Function InsertAuftrag(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAuftragRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAuftragResponse
        
        ''' <summary>
        ''' InsertBenutzer and InsertBenutzers further down are separate actions. The same pair
        ''' exists for update, while delete has only the singular.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertBenutzer", ReplyAction:="*")>  _
        Function InsertBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertBenutzerResponse
        
        ''' <summary>
        ''' InsertAdresse is paired with InsertAdressen. The update family has the same pair, and
        ''' reads go through GetAdressen.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertAdresse", ReplyAction:="*")>  _
        Function InsertAdresse(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAdresseRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAdresseResponse
        
        ''' <summary>
        ''' The singular article insert. The plural is spelled "InsertArtikels", with an added "s",
        ''' and must be called by exactly that name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertArtikel", ReplyAction:="*")>  _
        Function InsertArtikel(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertArtikelRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertArtikelResponse
        
        ''' <summary>
        ''' InsertProjekt and InsertProjekte are separate actions with separate request types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertProjekt", ReplyAction:="*")>  _
        Function InsertProjekt(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertProjektRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertProjektResponse
        
        ''' <summary>
        ''' InsertMonat is paired with InsertMonate. The update and delete families have the same
        ''' singular and plural pair, and the read is GetMonate.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertMonat", ReplyAction:="*")>  _
        Function InsertMonat(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMonatRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMonatResponse
        
        ''' <summary>
        ''' The plural month insert, with its own request and response types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertMonate", ReplyAction:="*")>  _
        Function InsertMonate(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMonateRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMonateResponse
        
        ''' <summary>
        ''' The plural user insert. Its name adds an "s" to "Benutzer" rather than using another
        ''' plural form, and the Action must keep that exact spelling.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertBenutzers", ReplyAction:="*")>  _
        Function InsertBenutzers(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertBenutzersRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertBenutzersResponse
        
        ''' <summary>
        ''' The plural address insert, distinct from InsertAdresse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertAdressen", ReplyAction:="*")>  _
        Function InsertAdressen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAdressenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAdressenResponse
        
        ''' <summary>
        ''' The plural customer insert is listed here, and the singular InsertKunde comes much
        ''' later. Both are independent actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertKunden", ReplyAction:="*")>  _
        Function InsertKunden(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKundenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKundenResponse
        
        ''' <summary>
        ''' The plural project insert, the counterpart of InsertProjekt.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertProjekte", ReplyAction:="*")>  _
        Function InsertProjekte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertProjekteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertProjekteResponse
        
        ''' <summary>
        ''' InsertKostenstelle and InsertKostenstellen are separate actions. Among the cost-centre
        ''' operations, only the delete family lacks a plural.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertKostenstelle", ReplyAction:="*")>  _
        Function InsertKostenstelle(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKostenstelleRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKostenstelleResponse
        
        ''' <summary>
        ''' The singular "Ausloese" is used for insert, update and delete, and the read is
        ''' GetAusloesen.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertAusloese", ReplyAction:="*")>  _
        Function InsertAusloese(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAusloeseRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAusloeseResponse
        
        ''' <summary>
        ''' Fahrtkosten has the same name across all four families: insert, update, delete and
        ''' GetFahrtkosten.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertFahrtkosten", ReplyAction:="*")>  _
        Function InsertFahrtkosten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertFahrtkostenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertFahrtkostenResponse
        
        ''' <summary>
        ''' Insert, update and delete use "Maschine", while the read action is spelled
        ''' "GetMaschienen". Every one of these strings is matched literally.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertMaschine", ReplyAction:="*")>  _
        Function InsertMaschine(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMaschineRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMaschineResponse
        
        ''' <summary>
        ''' Terminart is singular for insert, update and delete, and the read is the plural
        ''' GetTerminarten.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertTerminart", ReplyAction:="*")>  _
        Function InsertTerminart(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertTerminartRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertTerminartResponse
        
        ''' <summary>
        ''' Anfahrt is singular for insert, update and delete, and the read is the plural
        ''' GetAnfahrten.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertAnfahrt", ReplyAction:="*")>  _
        Function InsertAnfahrt(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAnfahrtRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAnfahrtResponse
        
        ''' <summary>
        ''' KFZ keeps the same name in all four families, including the read GetKFZ.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertKFZ", ReplyAction:="*")>  _
        Function InsertKFZ(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKFZRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKFZResponse
        
        ''' <summary>
        ''' InsertADGruppe has a plural partner, InsertADGruppen. Update and delete exist only in
        ''' the singular, and no read action in this contract uses the ADGruppe name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertADGruppe", ReplyAction:="*")>  _
        Function InsertADGruppe(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertADGruppeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertADGruppeResponse
        
        ''' <summary>
        ''' Profil has a singular read, GetProfil, and a plural read, GetProfils. Both are separate
        ''' actions from this insert.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertProfil", ReplyAction:="*")>  _
        Function InsertProfil(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertProfilRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertProfilResponse
        
        ''' <summary>
        ''' InsertTextbaustein pairs with InsertTextbausteine. The delete family has the same pair,
        ''' while update has only the plural UpdateTextbausteine.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertTextbaustein", ReplyAction:="*")>  _
        Function InsertTextbaustein(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertTextbausteinRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertTextbausteinResponse
        
        ''' <summary>
        ''' The insert uses "MobilesGeraet", while update and delete use "MobileGeraete" and the
        ''' read uses "GetMobileGerate". Each is a different literal Action, so none of them can be
        ''' derived from another.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertMobilesGeraet", ReplyAction:="*")>  _
        Function InsertMobilesGeraet(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMobilesGeraetRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMobilesGeraetResponse
        
        ''' <summary>
        ''' The web-service device insert. It is separate from InsertMobilesGeraet and has its own
        ''' request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertWebServiceMobilesGeraet", ReplyAction:="*")>  _
        Function InsertWebServiceMobilesGeraet(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertWebServiceMobilesGeraetRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertWebServiceMobilesGeraetResponse
        
        ''' <summary>
        ''' Three actions carry similar names with different case and spelling:
        ''' InsertIAuftragsZeiten, GetIAuftragszeiten and UpdateIAzeiten. Action strings are
        ''' compared as exact text, so letter case counts.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertIAuftragsZeiten", ReplyAction:="*")>  _
        Function InsertIAuftragsZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertIAuftragsZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertIAuftragsZeitenResponse
        
        ''' <summary>
        ''' The plural cost-centre insert, the counterpart of InsertKostenstelle above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertKostenstellen", ReplyAction:="*")>  _
        Function InsertKostenstellen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKostenstellenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKostenstellenResponse
        
        ''' <summary>
        ''' InsertAZMs and the singular InsertAZM further down are separate actions, as with the
        ''' update pair.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertAZMs", ReplyAction:="*")>  _
        Function InsertAZMs(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAZMsRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAZMsResponse
        
        ''' <summary>
        ''' The Haendler insert, part of its complete set of four families.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertHaendler", ReplyAction:="*")>  _
        Function InsertHaendler(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertHaendlerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertHaendlerResponse
        
        ''' <summary>
        ''' The insert keeps the single-"l" spelling "Messprotokol", the same as the update and the
        ''' delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertMessprotokol", ReplyAction:="*")>  _
        Function InsertMessprotokol(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMessprotokolRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMessprotokolResponse
        
        ''' <summary>
        ''' The plural checklist insert. The singular InsertCheckliste and the variant
        ''' InsertOneCheckliste are two more separate actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertChecklisten", ReplyAction:="*")>  _
        Function InsertChecklisten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertChecklistenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertChecklistenResponse
        
        ''' <summary>
        ''' The template insert, the counterpart of UpdateVorlage and DeleteVorlage.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertVorlage", ReplyAction:="*")>  _
        Function InsertVorlage(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertVorlageRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertVorlageResponse
        
        ''' <summary>
        ''' An insert whose name carries "Export". The read GetExportZeitID shares the "Export"
        ''' part, but each is its own action with its own request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertExportZeiten", ReplyAction:="*")>  _
        Function InsertExportZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertExportZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertExportZeitenResponse
        
        ''' <summary>
        ''' The singular contact insert. InsertKontakte comes later with a separate request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertKontakt", ReplyAction:="*")>  _
        Function InsertKontakt(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKontaktRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKontaktResponse
        
        ''' <summary>
        ''' The singular customer insert, the counterpart of InsertKunden above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertKunde", ReplyAction:="*")>  _
        Function InsertKunde(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKundeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKundeResponse
        
        ''' <summary>
        ''' The singular measured-value insert, separate from InsertMesswerte.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertMesswert", ReplyAction:="*")>  _
        Function InsertMesswert(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMesswertRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMesswertResponse
        
        ''' <summary>
        ''' The plural of InsertADGruppe, with its own request and response types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertADGruppen", ReplyAction:="*")>  _
        Function InsertADGruppen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertADGruppenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertADGruppenResponse
        
        ''' <summary>
        ''' The plural text-module insert, separate from InsertTextbaustein.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertTextbausteine", ReplyAction:="*")>  _
        Function InsertTextbausteine(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertTextbausteineRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertTextbausteineResponse
        
        ''' <summary>
        ''' The singular form of InsertAZMs. It does not reach InsertEvrovanAZM, which has its own
        ''' action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertAZM", ReplyAction:="*")>  _
        Function InsertAZM(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAZMRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAZMResponse
        
        ''' <summary>
        ''' The plural article insert. Its name adds an "s" to "Artikel", and the Action must match
        ''' that spelling.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertArtikels", ReplyAction:="*")>  _
        Function InsertArtikels(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertArtikelsRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertArtikelsResponse
        
        ''' <summary>
        ''' The only singular name in the Aufgabe group. Update, delete and read all use "Aufgaben".
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertAufgabe", ReplyAction:="*")>  _
        Function InsertAufgabe(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAufgabeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertAufgabeResponse
        
        ''' <summary>
        ''' The singular checklist insert, between InsertChecklisten and InsertOneCheckliste in
        ''' meaning but separate from both on the wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertCheckliste", ReplyAction:="*")>  _
        Function InsertCheckliste(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertChecklisteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertChecklisteResponse
        
        ''' <summary>
        ''' The plural contact insert, the counterpart of InsertKontakt.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertKontakte", ReplyAction:="*")>  _
        Function InsertKontakte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKontakteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertKontakteResponse
        
        ''' <summary>
        ''' The plural measured-value insert, the counterpart of InsertMesswert.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertMesswerte", ReplyAction:="*")>  _
        Function InsertMesswerte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMesswerteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertMesswerteResponse
        
        ''' <summary>
        ''' The "One" variant of the checklist insert, with a request type distinct from
        ''' InsertCheckliste's.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertOneCheckliste", ReplyAction:="*")>  _
        Function InsertOneCheckliste(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertOneChecklisteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertOneChecklisteResponse
        
        ''' <summary>
        ''' The Evrovan operations have their own actions. InsertEvrovanAZM is not a variant of
        ''' InsertAZM on the wire, so a request type from one group cannot be sent to the other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertEvrovanAZM", ReplyAction:="*")>  _
        Function InsertEvrovanAZM(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanAZMRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanAZMResponse
        
        ''' <summary>
        ''' The Evrovan insert built on the "BSDaten" stem. It is separate from GetBSDaten, the
        ''' BSDaten updates and DeleteBSDaten. The Evrovan read for this kind is named
        ''' GetEvrovanBaustDaten instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertEvrovanBSDaten", ReplyAction:="*")>  _
        Function InsertEvrovanBSDaten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanBSDatenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanBSDatenResponse
        
        ''' <summary>
        ''' The Evrovan personnel insert. It is paired with GetEvrovanPersonal and
        ''' DeleteEvrovanPersonal, and no Evrovan update action exists in this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertEvrovanPersonal", ReplyAction:="*")>  _
        Function InsertEvrovanPersonal(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanPersonalRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanPersonalResponse
        
        ''' <summary>
        ''' The Evrovan cost-centre insert, with the matching read GetEvrovanKostenstelle. Neither
        ''' shares a request type with the plain cost-centre operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertEvrovanKostenstelle", ReplyAction:="*")>  _
        Function InsertEvrovanKostenstelle(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanKostenstelleRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanKostenstelleResponse
        
        ''' <summary>
        ''' The daily Evrovan insert. Its read counterpart is the shortened GetEvrovanTagesAbw.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertEvrovanTagesAbweichung", ReplyAction:="*")>  _
        Function InsertEvrovanTagesAbweichung(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanTagesAbweichungRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanTagesAbweichungResponse
        
        ''' <summary>
        ''' The weekly Evrovan insert. Its read counterpart is GetEvrovanWochenInt.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertEvrovanWochenAbweichung", ReplyAction:="*")>  _
        Function InsertEvrovanWochenAbweichung(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanWochenAbweichungRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanWochenAbweichungResponse
        
        ''' <summary>
        ''' The Evrovan time insert. The read is GetEvrovanExportZeiten and the delete is
        ''' DeleteEvrovanZeiten, so all three have different names.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/InsertEvrovanZeiten", ReplyAction:="*")>  _
        Function InsertEvrovanZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.InsertEvrovanZeitenResponse
        
        ''' <summary>
        ''' The get family begins here. Reads return their data inside the response object, and any
        ''' filtering or paging has to be expressed in the request type, since the signature carries
        ''' nothing else.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetAuftraege", ReplyAction:="*")>  _
        Function GetAuftraege(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAuftraegeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAuftraegeResponse
        
        ''' <summary>
        ''' The plain time read. GetImportZeiten, GetIAuftragszeiten and GetEvrovanExportZeiten are
        ''' separate actions with their own request types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetZeiten", ReplyAction:="*")>  _
        Function GetZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetZeitenResponse
        
        ''' <summary>
        ''' The read for BSDaten. Its write side is split over UpdateBSDaten, UpdateBSDatenVNR,
        ''' UpdateBSDatenAll and DeleteBSDaten.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetBSDaten", ReplyAction:="*")>  _
        Function GetBSDaten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetBSDatenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetBSDatenResponse
        
        ''' <summary>
        ''' A read with no insert, update or delete counterpart under this name in the contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetAuftragsArtikel", ReplyAction:="*")>  _
        Function GetAuftragsArtikel(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAuftragsArtikelRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAuftragsArtikelResponse
        
        ''' <summary>
        ''' Settings are read through the plural GetEinstellungen and written through the singular
        ''' UpdateEinstellung. There is no insert or delete for them here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetEinstellungen", ReplyAction:="*")>  _
        Function GetEinstellungen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEinstellungenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEinstellungenResponse
        
        ''' <summary>
        ''' The user read. Separate reads GetAZBenutzer, GetAZTageBenutzer and GetAZUStdBenutzer
        ''' also carry "Benutzer" and are distinct actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetBenutzer", ReplyAction:="*")>  _
        Function GetBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetBenutzerResponse
        
        ''' <summary>
        ''' The singular profile read, distinct from GetProfils.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetProfil", ReplyAction:="*")>  _
        Function GetProfil(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetProfilRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetProfilResponse
        
        ''' <summary>
        ''' The plural profile read, with its own request and response types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetProfils", ReplyAction:="*")>  _
        Function GetProfils(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetProfilsRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetProfilsResponse
        
        ''' <summary>
        ''' The plural read for the Aufgabe group.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetAufgaben", ReplyAction:="*")>  _
        Function GetAufgaben(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAufgabenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAufgabenResponse
        
        ''' <summary>
        ''' The cost-centre read. GetImportKostenstellen and GetEvrovanKostenstelle are independent
        ''' actions and do not share its request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetKostenstellen", ReplyAction:="*")>  _
        Function GetKostenstellen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKostenstellenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKostenstellenResponse
        
        ''' <summary>
        ''' The address read, covering the data written by InsertAdresse, InsertAdressen,
        ''' UpdateAdresse and UpdateAdressen.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetAdressen", ReplyAction:="*")>  _
        Function GetAdressen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAdressenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAdressenResponse
        
        ''' <summary>
        ''' The plural read for Terminart.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetTerminarten", ReplyAction:="*")>  _
        Function GetTerminarten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetTerminartenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetTerminartenResponse
        
        ''' <summary>
        ''' The lowercase "z" in "GetIAuftragszeiten" is part of the literal Action and differs from
        ''' InsertIAuftragsZeiten.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetIAuftragszeiten", ReplyAction:="*")>  _
        Function GetIAuftragszeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetIAuftragszeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetIAuftragszeitenResponse
        
        ''' <summary>
        ''' The Action is spelled "GetMobileGerate". Because matching is literal, it must stay in
        ''' that form to reach the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetMobileGerate", ReplyAction:="*")>  _
        Function GetMobileGerate(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetMobileGerateRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetMobileGerateResponse
        
        ''' <summary>
        ''' The plural read for Ausloese.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetAusloesen", ReplyAction:="*")>  _
        Function GetAusloesen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAusloesenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAusloesenResponse
        
        ''' <summary>
        ''' The read for Fahrtkosten, using the same name as its write actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetFahrtkosten", ReplyAction:="*")>  _
        Function GetFahrtkosten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetFahrtkostenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetFahrtkostenResponse
        
        ''' <summary>
        ''' The Action is spelled "GetMaschienen", unlike the write actions that use "Maschine".
        ''' Both spellings must stay as they are.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetMaschienen", ReplyAction:="*")>  _
        Function GetMaschienen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetMaschienenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetMaschienenResponse
        
        ''' <summary>
        ''' The read for KFZ, using the same name as its write actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetKFZ", ReplyAction:="*")>  _
        Function GetKFZ(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKFZRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKFZResponse
        
        ''' <summary>
        ''' The text-module read, the counterpart of the Textbaustein inserts, update and deletes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetTextbausteine", ReplyAction:="*")>  _
        Function GetTextbausteine(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetTextbausteineRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetTextbausteineResponse
        
        ''' <summary>
        ''' A read with no write actions of the same name anywhere in this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetZulagen", ReplyAction:="*")>  _
        Function GetZulagen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetZulagenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetZulagenResponse
        
        ''' <summary>
        ''' The plural read for Anfahrt.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetAnfahrten", ReplyAction:="*")>  _
        Function GetAnfahrten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAnfahrtenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAnfahrtenResponse
        
        ''' <summary>
        ''' The read is spelled "Messprotokolle", while the write actions use "Messprotokol".
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetMessprotokolle", ReplyAction:="*")>  _
        Function GetMessprotokolle(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetMessprotokolleRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetMessprotokolleResponse
        
        ''' <summary>
        ''' The measured-value read. Only this plural form exists for reads.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetMesswerte", ReplyAction:="*")>  _
        Function GetMesswerte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetMesswerteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetMesswerteResponse
        
        ''' <summary>
        ''' Checklist templates are read through their own action, separate from GetChecklisten and
        ''' GetVorlagen.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetChecklistenVorlagen", ReplyAction:="*")>  _
        Function GetChecklistenVorlagen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetChecklistenVorlagenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetChecklistenVorlagenResponse
        
        ''' <summary>
        ''' The checklist read, separate from GetChecklistenVorlagen.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetChecklisten", ReplyAction:="*")>  _
        Function GetChecklisten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetChecklistenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetChecklistenResponse
        
        ''' <summary>
        ''' An address-group read with no write actions under the same name in this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetAdressgruppen", ReplyAction:="*")>  _
        Function GetAdressgruppen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAdressgruppenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAdressgruppenResponse
        
        ''' <summary>
        ''' The plural contact read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetKontakte", ReplyAction:="*")>  _
        Function GetKontakte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKontakteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKontakteResponse
        
        ''' <summary>
        ''' The Haendler read, completing its four families.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetHaendler", ReplyAction:="*")>  _
        Function GetHaendler(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetHaendlerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetHaendlerResponse
        
        ''' <summary>
        ''' The article read. No GetOneArtikel action exists in this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetArtikel", ReplyAction:="*")>  _
        Function GetArtikel(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetArtikelRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetArtikelResponse
        
        ''' <summary>
        ''' The plural project read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetProjekte", ReplyAction:="*")>  _
        Function GetProjekte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetProjekteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetProjekteResponse
        
        ''' <summary>
        ''' A read named "GetMobGeWS", with the update "UpdateMoGWS" further down. Both are used
        ''' exactly as written.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetMobGeWS", ReplyAction:="*")>  _
        Function GetMobGeWS(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetMobGeWSRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetMobGeWSResponse
        
        ''' <summary>
        ''' The plural template read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetVorlagen", ReplyAction:="*")>  _
        Function GetVorlagen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetVorlagenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetVorlagenResponse
        
        ''' <summary>
        ''' A read with no delete or write action of the same name in this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetPersonalImport", ReplyAction:="*")>  _
        Function GetPersonalImport(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetPersonalImportRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetPersonalImportResponse
        
        ''' <summary>
        ''' GetAZGrunddaten, GetAZTage and GetAZUStd form a group of reads. Each has a "Benutzer"
        ''' variant further down that is a separate action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetAZGrunddaten", ReplyAction:="*")>  _
        Function GetAZGrunddaten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAZGrunddatenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAZGrunddatenResponse
        
        ''' <summary>
        ''' The day read of the AZ group. A day-level delete appears as DeleteAZMDay under a
        ''' different stem.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetAZTage", ReplyAction:="*")>  _
        Function GetAZTage(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAZTageRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAZTageResponse
        
        ''' <summary>
        ''' The read uses "UStd", while the delete uses "USTd" in DeleteAZMUSTd. Case is significant
        ''' in both Action strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetAZUStd", ReplyAction:="*")>  _
        Function GetAZUStd(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAZUStdRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAZUStdResponse
        
        ''' <summary>
        ''' Feiertage has a read and an update, UpdateFeiertage, but no insert or delete in this
        ''' contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetFeiertage", ReplyAction:="*")>  _
        Function GetFeiertage(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetFeiertageRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetFeiertageResponse
        
        ''' <summary>
        ''' The plural customer read. The three GetKundenID actions that follow are separate reads.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetKunden", ReplyAction:="*")>  _
        Function GetKunden(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKundenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKundenResponse
        
        ''' <summary>
        ''' GetImportZeiten, GetImportKostenstellen and GetImportAZModell each have a matching
        ''' DeleteImport action further down. None has an insert or update under the Import name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetImportZeiten", ReplyAction:="*")>  _
        Function GetImportZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetImportZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetImportZeitenResponse
        
        ''' <summary>
        ''' The Import cost-centre read, paired with DeleteImportKostenstellen.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetImportKostenstellen", ReplyAction:="*")>  _
        Function GetImportKostenstellen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetImportKostenstellenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetImportKostenstellenResponse
        
        ''' <summary>
        ''' The Import read for AZModell, paired with DeleteImportAZModell.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetImportAZModell", ReplyAction:="*")>  _
        Function GetImportAZModell(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetImportAZModellRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetImportAZModellResponse
        
        ''' <summary>
        ''' A singular read named for an ID. It is separate from InsertExportZeiten and has its own
        ''' request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetExportZeitID", ReplyAction:="*")>  _
        Function GetExportZeitID(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetExportZeitIDRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetExportZeitIDResponse
        
        ''' <summary>
        ''' The plural month read, covering data written by the month inserts and updates.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetMonate", ReplyAction:="*")>  _
        Function GetMonate(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetMonateRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetMonateResponse
        
        ''' <summary>
        ''' GetKundenIDName, GetKundenIDID and GetKundenID are three separate actions with separate
        ''' request types. They share a prefix only.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetKundenIDName", ReplyAction:="*")>  _
        Function GetKundenIDName(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKundenIDNameRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKundenIDNameResponse
        
        ''' <summary>
        ''' The middle action of the GetKundenID group.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetKundenIDID", ReplyAction:="*")>  _
        Function GetKundenIDID(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKundenIDIDRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKundenIDIDResponse
        
        ''' <summary>
        ''' The shortest action of the GetKundenID group, distinct from the two before it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetKundenID", ReplyAction:="*")>  _
        Function GetKundenID(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKundenIDRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetKundenIDResponse
        
        ''' <summary>
        ''' The "Benutzer" variant of GetAZGrunddaten, with its own request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetAZBenutzer", ReplyAction:="*")>  _
        Function GetAZBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAZBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAZBenutzerResponse
        
        ''' <summary>
        ''' The "Benutzer" variant of GetAZTage.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetAZTageBenutzer", ReplyAction:="*")>  _
        Function GetAZTageBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAZTageBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAZTageBenutzerResponse
        
        ''' <summary>
        ''' The "Benutzer" variant of GetAZUStd, keeping the same "UStd" case.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetAZUStdBenutzer", ReplyAction:="*")>  _
        Function GetAZUStdBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAZUStdBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetAZUStdBenutzerResponse
        
        ''' <summary>
        ''' The Evrovan time read. Its name carries "Export" while the insert and delete use
        ''' "Zeiten", and each Action is matched as written.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetEvrovanExportZeiten", ReplyAction:="*")>  _
        Function GetEvrovanExportZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanExportZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanExportZeitenResponse
        
        ''' <summary>
        ''' The Evrovan personnel read, paired with InsertEvrovanPersonal and DeleteEvrovanPersonal.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetEvrovanPersonal", ReplyAction:="*")>  _
        Function GetEvrovanPersonal(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanPersonalRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanPersonalResponse
        
        ''' <summary>
        ''' The Evrovan AZM read, the counterpart of InsertEvrovanAZM.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetEvrovanAZM", ReplyAction:="*")>  _
        Function GetEvrovanAZM(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanAZMRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanAZMResponse
        
        ''' <summary>
        ''' The Evrovan cost-centre read, paired with InsertEvrovanKostenstelle.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetEvrovanKostenstelle", ReplyAction:="*")>  _
        Function GetEvrovanKostenstelle(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanKostenstelleRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanKostenstelleResponse
        
        ''' <summary>
        ''' The read uses "BaustDaten", while the matching insert uses "BSDaten". Both strings stay
        ''' as written.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetEvrovanBaustDaten", ReplyAction:="*")>  _
        Function GetEvrovanBaustDaten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanBaustDatenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanBaustDatenResponse
        
        ''' <summary>
        ''' The read action is "GetEvrovanWochenInt", while the write action is
        ''' "InsertEvrovanWochenAbweichung". The names differ and are kept exactly as the service
        ''' defines them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetEvrovanWochenInt", ReplyAction:="*")>  _
        Function GetEvrovanWochenInt(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanWochenIntRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanWochenIntResponse
        
        ''' <summary>
        ''' The action is the shortened "GetEvrovanTagesAbw", while the insert uses
        ''' "InsertEvrovanTagesAbweichung". Both are matched literally, so neither may be expanded
        ''' or shortened.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/GetEvrovanTagesAbw", ReplyAction:="*")>  _
        Function GetEvrovanTagesAbw(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanTagesAbwRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.GetEvrovanTagesAbwResponse
        
        ''' <summary>
        ''' The delete family begins here. Every delete call has the same single request, single
        ''' response and synchronous shape as the other families. Auftrag has only a singular
        ''' delete, although inserts and updates exist in both forms.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteAuftrag", ReplyAction:="*")>  _
        Function DeleteAuftrag(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAuftragRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAuftragResponse
        
        ''' <summary>
        ''' The single delete for BSDaten. There is no Evrovan delete for this kind.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteBSDaten", ReplyAction:="*")>  _
        Function DeleteBSDaten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteBSDatenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteBSDatenResponse
        
        ''' <summary>
        ''' The delete for "ABestell" exists only in the singular, and there is none for "ABest".
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteABestell", ReplyAction:="*")>  _
        Function DeleteABestell(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteABestellRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteABestellResponse
        
        ''' <summary>
        ''' DeleteZeit and DeleteZeiten are separate actions with separate request types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteZeit", ReplyAction:="*")>  _
        Function DeleteZeit(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteZeitRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteZeitResponse
        
        ''' <summary>
        ''' The plural time delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteZeiten", ReplyAction:="*")>  _
        Function DeleteZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteZeitenResponse
        
        ''' <summary>
        ''' The plural month delete is listed before the singular DeleteMonat. Order in the
        ''' interface does not matter for dispatch.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteMonate", ReplyAction:="*")>  _
        Function DeleteMonate(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteMonateRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteMonateResponse
        
        ''' <summary>
        ''' The user delete exists only in the singular, although insert and update have both forms.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteBenutzer", ReplyAction:="*")>  _
        Function DeleteBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteBenutzerResponse
        
        ''' <summary>
        ''' The address delete exists only in the singular.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteAdresse", ReplyAction:="*")>  _
        Function DeleteAdresse(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAdresseRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAdresseResponse
        
        ''' <summary>
        ''' DeleteArtikel and DeleteOneArtikel are separate actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteArtikel", ReplyAction:="*")>  _
        Function DeleteArtikel(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteArtikelRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteArtikelResponse
        
        ''' <summary>
        ''' The singular month delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteMonat", ReplyAction:="*")>  _
        Function DeleteMonat(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteMonatRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteMonatResponse
        
        ''' <summary>
        ''' A delete named "DeletePersI", with no insert or read of the same name in this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeletePersI", ReplyAction:="*")>  _
        Function DeletePersI(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeletePersIRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeletePersIResponse
        
        ''' <summary>
        ''' DeleteAZMDay, DeleteAZMUSTd and DeleteAZM are three separate deletes on the "AZM" stem,
        ''' each with its own request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteAZMDay", ReplyAction:="*")>  _
        Function DeleteAZMDay(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAZMDayRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAZMDayResponse
        
        ''' <summary>
        ''' The "USTd" casing here is part of the Action and differs from the reads' "UStd".
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteAZMUSTd", ReplyAction:="*")>  _
        Function DeleteAZMUSTd(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAZMUSTdRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAZMUSTdResponse
        
        ''' <summary>
        ''' The AZM delete. Neither of the two AZM deletes above reaches it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteAZM", ReplyAction:="*")>  _
        Function DeleteAZM(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAZMRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAZMResponse
        
        ''' <summary>
        ''' The cost-centre delete exists only in the singular.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteKostenstelle", ReplyAction:="*")>  _
        Function DeleteKostenstelle(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteKostenstelleRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteKostenstelleResponse
        
        ''' <summary>
        ''' The singular delete for Ausloese.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteAusloese", ReplyAction:="*")>  _
        Function DeleteAusloese(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAusloeseRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAusloeseResponse
        
        ''' <summary>
        ''' The delete for Fahrtkosten.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteFahrtkosten", ReplyAction:="*")>  _
        Function DeleteFahrtkosten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteFahrtkostenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteFahrtkostenResponse
        
        ''' <summary>
        ''' The singular delete for Maschine.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteMaschine", ReplyAction:="*")>  _
        Function DeleteMaschine(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteMaschineRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteMaschineResponse
        
        ''' <summary>
        ''' The singular delete for Terminart.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteTerminart", ReplyAction:="*")>  _
        Function DeleteTerminart(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteTerminartRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteTerminartResponse
        
        ''' <summary>
        ''' The singular delete for Anfahrt.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteAnfahrt", ReplyAction:="*")>  _
        Function DeleteAnfahrt(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAnfahrtRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAnfahrtResponse
        
        ''' <summary>
        ''' The delete for KFZ.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteKFZ", ReplyAction:="*")>  _
        Function DeleteKFZ(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteKFZRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteKFZResponse
        
        ''' <summary>
        ''' The singular delete for ADGruppe.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteADGruppe", ReplyAction:="*")>  _
        Function DeleteADGruppe(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteADGruppeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteADGruppeResponse
        
        ''' <summary>
        ''' The profile delete, with no plural form in this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteProfil", ReplyAction:="*")>  _
        Function DeleteProfil(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteProfilRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteProfilResponse
        
        ''' <summary>
        ''' DeleteTextbausteine and DeleteTextbaustein are separate actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteTextbausteine", ReplyAction:="*")>  _
        Function DeleteTextbausteine(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteTextbausteineRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteTextbausteineResponse
        
        ''' <summary>
        ''' The singular text-module delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteTextbaustein", ReplyAction:="*")>  _
        Function DeleteTextbaustein(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteTextbausteinRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteTextbausteinResponse
        
        ''' <summary>
        ''' The device delete, using the same "MobileGeraete" spelling as UpdateMobileGeraete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteMobileGeraete", ReplyAction:="*")>  _
        Function DeleteMobileGeraete(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteMobileGeraeteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteMobileGeraeteResponse
        
        ''' <summary>
        ''' The web-service device delete, separate from DeleteMobileGeraete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteWebServiceMobileGeraete", ReplyAction:="*")>  _
        Function DeleteWebServiceMobileGeraete(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteWebServiceMobileGeraeteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteWebServiceMobileGeraeteResponse
        
        ''' <summary>
        ''' The first of three Import deletes, each paired with a GetImport read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteImportZeiten", ReplyAction:="*")>  _
        Function DeleteImportZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteImportZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteImportZeitenResponse
        
        ''' <summary>
        ''' The Import cost-centre delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteImportKostenstellen", ReplyAction:="*")>  _
        Function DeleteImportKostenstellen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteImportKostenstellenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteImportKostenstellenResponse
        
        ''' <summary>
        ''' The Import AZModell delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteImportAZModell", ReplyAction:="*")>  _
        Function DeleteImportAZModell(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteImportAZModellRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteImportAZModellResponse
        
        ''' <summary>
        ''' The Haendler delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteHaendler", ReplyAction:="*")>  _
        Function DeleteHaendler(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteHaendlerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteHaendlerResponse
        
        ''' <summary>
        ''' The delete keeps the "Messprotokol" spelling.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteMessprotokol", ReplyAction:="*")>  _
        Function DeleteMessprotokol(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteMessprotokolRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteMessprotokolResponse
        
        ''' <summary>
        ''' The plural checklist delete. There is no singular checklist delete here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteChecklisten", ReplyAction:="*")>  _
        Function DeleteChecklisten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteChecklistenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteChecklistenResponse
        
        ''' <summary>
        ''' The template delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteVorlage", ReplyAction:="*")>  _
        Function DeleteVorlage(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteVorlageRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteVorlageResponse
        
        ''' <summary>
        ''' DeleteKontakt and DeleteKontakte are separate actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteKontakt", ReplyAction:="*")>  _
        Function DeleteKontakt(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteKontaktRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteKontaktResponse
        
        ''' <summary>
        ''' DeleteKunde and DeleteKunden further down are separate actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteKunde", ReplyAction:="*")>  _
        Function DeleteKunde(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteKundeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteKundeResponse
        
        ''' <summary>
        ''' The project delete exists only in the singular.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteProjekt", ReplyAction:="*")>  _
        Function DeleteProjekt(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteProjektRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteProjektResponse
        
        ''' <summary>
        ''' The delete for the Aufgabe group uses the plural name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteAufgaben", ReplyAction:="*")>  _
        Function DeleteAufgaben(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAufgabenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteAufgabenResponse
        
        ''' <summary>
        ''' The plural customer delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteKunden", ReplyAction:="*")>  _
        Function DeleteKunden(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteKundenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteKundenResponse
        
        ''' <summary>
        ''' The plural contact delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteKontakte", ReplyAction:="*")>  _
        Function DeleteKontakte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteKontakteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteKontakteResponse
        
        ''' <summary>
        ''' The "One" article delete, distinct from DeleteArtikel.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteOneArtikel", ReplyAction:="*")>  _
        Function DeleteOneArtikel(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteOneArtikelRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteOneArtikelResponse
        
        ''' <summary>
        ''' The Evrovan personnel delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteEvrovanPersonal", ReplyAction:="*")>  _
        Function DeleteEvrovanPersonal(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteEvrovanPersonalRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteEvrovanPersonalResponse
        
        ''' <summary>
        ''' The Evrovan time delete. Its read is GetEvrovanExportZeiten.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/DeleteEvrovanZeiten", ReplyAction:="*")>  _
        Function DeleteEvrovanZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteEvrovanZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.DeleteEvrovanZeitenResponse
        
        ''' <summary>
        ''' Update operations resume here after the delete block. Only the Action string decides
        ''' which remote operation a call reaches, so grouping in the interface has no effect at
        ''' runtime.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateEinstellung", ReplyAction:="*")>  _
        Function UpdateEinstellung(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateEinstellungRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateEinstellungResponse
        
        ''' <summary>
        ''' The plain BSDaten update, separate from the VNR and All variants.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateBSDaten", ReplyAction:="*")>  _
        Function UpdateBSDaten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateBSDatenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateBSDatenResponse
        
        ''' <summary>
        ''' The ABestell update, distinct from UpdateABest.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateABestell", ReplyAction:="*")>  _
        Function UpdateABestell(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateABestellRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateABestellResponse
        
        ''' <summary>
        ''' UpdateZeit and UpdateZeiten are separate actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateZeit", ReplyAction:="*")>  _
        Function UpdateZeit(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateZeitRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateZeitResponse
        
        ''' <summary>
        ''' The plural time update.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateZeiten", ReplyAction:="*")>  _
        Function UpdateZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateZeitenResponse
        
        ''' <summary>
        ''' UpdateAuftrag and UpdateAuftraege are separate actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateAuftrag", ReplyAction:="*")>  _
        Function UpdateAuftrag(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAuftragRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAuftragResponse
        
        ''' <summary>
        ''' The plural order update.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateAuftraege", ReplyAction:="*")>  _
        Function UpdateAuftraege(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAuftraegeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAuftraegeResponse
        
        ''' <summary>
        ''' The only write action for Feiertage in this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateFeiertage", ReplyAction:="*")>  _
        Function UpdateFeiertage(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateFeiertageRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateFeiertageResponse
        
        ''' <summary>
        ''' UpdateBenutzer pairs with UpdateBenutzers further down.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateBenutzer", ReplyAction:="*")>  _
        Function UpdateBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateBenutzerResponse
        
        ''' <summary>
        ''' The plural customer update.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateKunden", ReplyAction:="*")>  _
        Function UpdateKunden(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKundenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKundenResponse
        
        ''' <summary>
        ''' UpdateMonat pairs with UpdateMonate.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateMonat", ReplyAction:="*")>  _
        Function UpdateMonat(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMonatRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMonatResponse
        
        ''' <summary>
        ''' "UpdateMobileGe" is a separate action from UpdateMobileGeraete, and the short form must
        ''' be used exactly as written.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateMobileGe", ReplyAction:="*")>  _
        Function UpdateMobileGe(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMobileGeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMobileGeResponse
        
        ''' <summary>
        ''' "UpdateMoGWS" is separate from UpdateWebServiceMobileGeraete, and the read named in a
        ''' similar style is "GetMobGeWS".
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateMoGWS", ReplyAction:="*")>  _
        Function UpdateMoGWS(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMoGWSRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMoGWSResponse
        
        ''' <summary>
        ''' The plural month update.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateMonate", ReplyAction:="*")>  _
        Function UpdateMonate(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMonateRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMonateResponse
        
        ''' <summary>
        ''' UpdateAdresse pairs with UpdateAdressen.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateAdresse", ReplyAction:="*")>  _
        Function UpdateAdresse(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAdresseRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAdresseResponse
        
        ''' <summary>
        ''' The plural user update, spelled with an added "s".
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateBenutzers", ReplyAction:="*")>  _
        Function UpdateBenutzers(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateBenutzersRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateBenutzersResponse
        
        ''' <summary>
        ''' The plural address update.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateAdressen", ReplyAction:="*")>  _
        Function UpdateAdressen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAdressenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAdressenResponse
        
        ''' <summary>
        ''' The plural project update.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateProjekte", ReplyAction:="*")>  _
        Function UpdateProjekte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateProjekteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateProjekteResponse
        
        ''' <summary>
        ''' The "All" variant of the BSDaten update, separate from UpdateBSDaten and
        ''' UpdateBSDatenVNR.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateBSDatenAll", ReplyAction:="*")>  _
        Function UpdateBSDatenAll(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateBSDatenAllRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateBSDatenAllResponse
        
        ''' <summary>
        ''' The singular cost-centre update, distinct from UpdateKostenstellen.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateKostenstelle", ReplyAction:="*")>  _
        Function UpdateKostenstelle(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKostenstelleRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKostenstelleResponse
        
        ''' <summary>
        ''' The update uses "IAzeiten", while the insert and the read use longer forms. Each Action
        ''' string is matched exactly as written.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateIAzeiten", ReplyAction:="*")>  _
        Function UpdateIAzeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateIAzeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateIAzeitenResponse
        
        ''' <summary>
        ''' The Ausloese update.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateAusloese", ReplyAction:="*")>  _
        Function UpdateAusloese(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAusloeseRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAusloeseResponse
        
        ''' <summary>
        ''' The Fahrtkosten update.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateFahrtkosten", ReplyAction:="*")>  _
        Function UpdateFahrtkosten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateFahrtkostenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateFahrtkostenResponse
        
        ''' <summary>
        ''' The Maschine update.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateMaschine", ReplyAction:="*")>  _
        Function UpdateMaschine(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMaschineRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateMaschineResponse
        
        ''' <summary>
        ''' The Terminart update.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateTerminart", ReplyAction:="*")>  _
        Function UpdateTerminart(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateTerminartRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateTerminartResponse
        
        ''' <summary>
        ''' The Anfahrt update.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateAnfahrt", ReplyAction:="*")>  _
        Function UpdateAnfahrt(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAnfahrtRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateAnfahrtResponse
        
        ''' <summary>
        ''' The KFZ update.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateKFZ", ReplyAction:="*")>  _
        Function UpdateKFZ(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKFZRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateKFZResponse
        
        ''' <summary>
        ''' The ADGruppe update exists only in the singular.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateADGruppe", ReplyAction:="*")>  _
        Function UpdateADGruppe(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateADGruppeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateADGruppeResponse
        
        ''' <summary>
        ''' The profile update, the last operation of the contract. A new operation needs its own
        ''' Action, request type and response type, and the service must expose the same Action, or
        ''' it cannot route the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.zeitdienst.example/Velbefen/UpdateProfil", ReplyAction:="*")>  _
        Function UpdateProfil(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateProfilRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenService.UpdateProfilResponse
        
    End Interface
    
End Namespace
