' Declares a WCF service contract of 174 request-reply SOAP operations. Each operation takes a
' single request object and returns a single response object, and both types are named after the
' operation. A caller reaches the service through a WCF channel or proxy built for an endpoint
' whose contract setting matches this interface's ConfigurationName. WCF then serializes the
' request, stamps it with that operation's Action and waits for the reply. The operations form
' four groups: 53 Delete, 56 Get, 12 Update and 53 Insert. Forty-six LS-prefixed record sets
' appear in the Delete, Get and Insert groups in the same order. The interface holds no state, so
' any required order of calls is decided by the service.
Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace VelbefenRegService
    
    ''' <summary>
    ''' The contract Namespace is the XML namespace the contract's messages and description use.
    ''' Every Action below is built by appending "/" and the operation name to it. ConfigurationName
    ''' is the string an endpoint's contract entry in the application configuration must contain for
    ''' WCF to bind that endpoint to this interface. Because it is fixed here, renaming or moving
    ''' the VB interface leaves the configuration lookup unchanged. The request and response types
    ''' are written fully qualified, so they resolve regardless of the Imports at the top.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://www.registration-service.example/Registrierung", ConfigurationName:="VelbefenRegService.KundenRegServiceSoap")>  _
    Public Interface KundenRegServiceSoap
        
        ''' <summary>
        ''' DeleteNotiz shows the shape every operation here follows. The Action string is the
        ''' contract namespace plus "/DeleteNotiz", and WCF puts it in the request so the service
        ''' can route the message to its matching handler. The match is on the exact string, so
        ''' changing a single character of an Action without the same change on the service makes
        ''' the call fail. ReplyAction "*" names no fixed action for the reply. Together with
        ''' DeleteNotiz, the non-LS note operations are GetNotizen (plural), InsertNotiz and
        ''' UpdateNotiz.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteNotiz", ReplyAction:="*")>  _
        Function DeleteNotiz(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteNotizRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteNotizResponse
        
        ''' <summary>
        ''' DeleteAdressgruppen has no LS prefix and is a different operation from
        ''' DeleteLSAdressgruppen, with its own Action. Its non-LS companions are GetAdressgruppen
        ''' plus the singular InsertAdressgruppe and UpdateAdressgruppe. Mixing the LS and non-LS
        ''' operations in one workflow therefore sends requests to different service handlers.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteAdressgruppen", ReplyAction:="*")>  _
        Function DeleteAdressgruppen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteAdressgruppenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteAdressgruppenResponse
        
        ''' <summary>
        ''' DeleteLSAdressen opens a run of 46 LS-prefixed Delete operations. The same 46 record
        ''' sets recur in the same order in the Get run starting at GetLSAdressen and in the Insert
        ''' run starting at InsertLSAdressen. That lets a set's three operations be found by
        ''' position, even where the spelling of a suffix differs between the runs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSAdressen", ReplyAction:="*")>  _
        Function DeleteLSAdressen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAdressenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAdressenResponse
        
        ''' <summary>
        ''' Every operation here is request-reply. A caller's thread returns only when the response
        ''' has been deserialized, or when the binding's timeout expires, which surfaces as a
        ''' TimeoutException from WCF.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSAdressgruppen", ReplyAction:="*")>  _
        Function DeleteLSAdressgruppen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAdressgruppenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAdressgruppenResponse
        
        ''' <summary>
        ''' A SOAP fault from the service reaches the caller as a FaultException thrown from this
        ''' method, not as a response object. Code that inspects only the response of this or any
        ''' other operation never sees that failure. Transport problems surface as a
        ''' CommunicationException instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSAnfahrten", ReplyAction:="*")>  _
        Function DeleteLSAnfahrten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAnfahrtenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAnfahrtenResponse
        
        ''' <summary>
        ''' The Delete and Get operations use the singular suffix Arbeitszeitmodell, while the
        ''' matching Insert is InsertLSArbeitszeitmodelle with a trailing "e". Each spelling is
        ''' fixed in its own Action, so aligning the names would break the Insert call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSArbeitszeitmodell", ReplyAction:="*")>  _
        Function DeleteLSArbeitszeitmodell(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSArbeitszeitmodellRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSArbeitszeitmodellResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSArtikel", ReplyAction:="*")>  _
        Function DeleteLSArtikel(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSArtikelRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSArtikelResponse
        
        ''' <summary>
        ''' Three spellings exist for this set: DeleteLSAuftragArtikel without the "s",
        ''' GetLSAuftragsArtikel with an "s" and capital A, and InsertLSAuftragsartikel with a
        ''' lower-case "a". The Action strings match character for character, casing included, so
        ''' each must keep its own form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSAuftragArtikel", ReplyAction:="*")>  _
        Function DeleteLSAuftragArtikel(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAuftragArtikelRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAuftragArtikelResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSAufgaben", ReplyAction:="*")>  _
        Function DeleteLSAufgaben(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAufgabenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAufgabenResponse
        
        ''' <summary>
        ''' Auftraege is written with "ae" rather than an umlaut here and in GetLSAuftraege and
        ''' InsertLSAuftraege. Replacing it with "ä" would change the Action string. The same holds
        ''' for Ausloesen, Haendler, MobileGeraete and Ueberstunden.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSAuftraege", ReplyAction:="*")>  _
        Function DeleteLSAuftraege(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAuftraegeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAuftraegeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSAusloesen", ReplyAction:="*")>  _
        Function DeleteLSAusloesen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAusloesenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSAusloesenResponse
        
        ''' <summary>
        ''' DeleteLSImportAZM sits between Ausloesen and Benutzer rather than beside the other
        ''' Import operations. Dispatch goes by Action alone, so declaration order has no effect on
        ''' calls. The Get and Insert runs put ImportAZM in the same position, which keeps the
        ''' positional pairing intact.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSImportAZM", ReplyAction:="*")>  _
        Function DeleteLSImportAZM(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportAZMRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportAZMResponse
        
        ''' <summary>
        ''' DeleteLSBenutzer is separate from the non-LS DeleteBenutzer near the end of the
        ''' interface. The LS set is also the target of UpdateLSBenutzer, UpdateLSBenutzerPW and
        ''' InsertLSBenutzerData, beyond the usual Get and Insert.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSBenutzer", ReplyAction:="*")>  _
        Function DeleteLSBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSBenutzerResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSBSDaten", ReplyAction:="*")>  _
        Function DeleteLSBSDaten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSBSDatenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSBSDatenResponse
        
        ''' <summary>
        ''' DeleteLSCheckliste and DeleteLSChecklisten differ only by the final "n", yet they are
        ''' two operations with two Actions. The Get and Insert runs keep the same pair, so the
        ''' distinction has to be preserved in all three places.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSCheckliste", ReplyAction:="*")>  _
        Function DeleteLSCheckliste(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSChecklisteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSChecklisteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSChecklisten", ReplyAction:="*")>  _
        Function DeleteLSChecklisten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSChecklistenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSChecklistenResponse
        
        ''' <summary>
        ''' DeleteLSDay and DeleteLSTage are independent operations with different Actions, each
        ''' with its own Get and Insert counterpart. Neither one is routed through the other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSDay", ReplyAction:="*")>  _
        Function DeleteLSDay(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSDayRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSDayResponse
        
        ''' <summary>
        ''' The LS settings set has Delete, Get and Insert here. The non-LS settings are reached
        ''' only through GetEinstellungen and UpdateEinstellungen, and this contract declares no
        ''' non-LS Delete or Insert for them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSEinstellungen", ReplyAction:="*")>  _
        Function DeleteLSEinstellungen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSEinstellungenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSEinstellungenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSFahrtkosten", ReplyAction:="*")>  _
        Function DeleteLSFahrtkosten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSFahrtkostenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSFahrtkostenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSFeiertage", ReplyAction:="*")>  _
        Function DeleteLSFeiertage(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSFeiertageRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSFeiertageResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSHaendler", ReplyAction:="*")>  _
        Function DeleteLSHaendler(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSHaendlerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSHaendlerResponse
        
        ''' <summary>
        ''' Delete and Get both use the suffix ImportierteAuftragszeiten. The Insert in the same
        ''' position is InsertLSImportierteArbeitszeiten, with a different word in the middle. The
        ''' three Actions differ accordingly, and the positional pairing is the only link the
        ''' contract shows.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSImportierteAuftragszeiten", ReplyAction:="*")>  _
        Function DeleteLSImportierteAuftragszeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportierteAuftragszeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportierteAuftragszeitenResponse
        
        ''' <summary>
        ''' ImportWA and the following ImportTA differ by one letter in both the method name and the
        ''' Action. Copying one operation to make the other needs both places changed.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSImportWA", ReplyAction:="*")>  _
        Function DeleteLSImportWA(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportWARequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportWAResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSImportTA", ReplyAction:="*")>  _
        Function DeleteLSImportTA(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportTARequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportTAResponse
        
        ''' <summary>
        ''' Delete and Insert use the suffix KFZ, while the matching Get is GetLSKFZs with a
        ''' trailing "s". That spelling is part of its Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSKFZ", ReplyAction:="*")>  _
        Function DeleteLSKFZ(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSKFZRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSKFZResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSKontakte", ReplyAction:="*")>  _
        Function DeleteLSKontakte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSKontakteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSKontakteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSKostenstellen", ReplyAction:="*")>  _
        Function DeleteLSKostenstellen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSKostenstellenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSKostenstellenResponse
        
        ''' <summary>
        ''' DeleteLSImportKostenstelle is a separate set from DeleteLSKostenstellen just above it.
        ''' Its Get is named GetLSImportKost, whereas Delete and Insert both spell out
        ''' ImportKostenstelle.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSImportKostenstelle", ReplyAction:="*")>  _
        Function DeleteLSImportKostenstelle(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportKostenstelleRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportKostenstelleResponse
        
        ''' <summary>
        ''' DeleteLSKunden belongs to the LS set, which is read with GetLSKunden and written with
        ''' InsertLSKunden. DeleteKunden, near the end, is a different operation in the non-LS
        ''' family together with GetKunden, GetKundenDaten, InsertKunde, UpdateKunde, UpdateKunden
        ''' and UpdateKundenDaten.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSKunden", ReplyAction:="*")>  _
        Function DeleteLSKunden(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSKundenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSKundenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSMaschinen", ReplyAction:="*")>  _
        Function DeleteLSMaschinen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSMaschinenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSMaschinenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSMessprotokolle", ReplyAction:="*")>  _
        Function DeleteLSMessprotokolle(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSMessprotokolleRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSMessprotokolleResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSMesswerte", ReplyAction:="*")>  _
        Function DeleteLSMesswerte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSMesswerteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSMesswerteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSMGWS", ReplyAction:="*")>  _
        Function DeleteLSMGWS(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSMGWSRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSMGWSResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSMobileGeraete", ReplyAction:="*")>  _
        Function DeleteLSMobileGeraete(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSMobileGeraeteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSMobileGeraeteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSMonate", ReplyAction:="*")>  _
        Function DeleteLSMonate(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSMonateRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSMonateResponse
        
        ''' <summary>
        ''' DeleteLSImportPersonal is one of seven Import-named sets in this run, along with
        ''' ImportAZM, ImportierteAuftragszeiten, ImportWA, ImportTA, ImportKostenstelle and
        ''' ImportZeiten. Each set has its own Action and no operation here covers more than one of
        ''' them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSImportPersonal", ReplyAction:="*")>  _
        Function DeleteLSImportPersonal(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportPersonalRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportPersonalResponse
        
        ''' <summary>
        ''' The LS Profile set is the only LS set besides Benutzer with an Update, namely
        ''' UpdateLSProfile. The non-LS profile operations use the spelling Profil, as in
        ''' DeleteProfil, InsertProfil and UpdateProfil, and read through GetProfils. They are
        ''' distinct Actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSProfile", ReplyAction:="*")>  _
        Function DeleteLSProfile(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSProfileRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSProfileResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSProjekte", ReplyAction:="*")>  _
        Function DeleteLSProjekte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSProjekteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSProjekteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSTage", ReplyAction:="*")>  _
        Function DeleteLSTage(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSTageRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSTageResponse
        
        ''' <summary>
        ''' DeleteLSTagesAbweichungen and DeleteLSWochenAbweichungen are parallel but separate sets.
        ''' Each has its own Get and Insert counterpart in the same relative position.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSTagesAbweichungen", ReplyAction:="*")>  _
        Function DeleteLSTagesAbweichungen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSTagesAbweichungenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSTagesAbweichungenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSTerminarten", ReplyAction:="*")>  _
        Function DeleteLSTerminarten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSTerminartenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSTerminartenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSTextbausteine", ReplyAction:="*")>  _
        Function DeleteLSTextbausteine(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSTextbausteineRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSTextbausteineResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSUeberstunden", ReplyAction:="*")>  _
        Function DeleteLSUeberstunden(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSUeberstundenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSUeberstundenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSVorlagen", ReplyAction:="*")>  _
        Function DeleteLSVorlagen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSVorlagenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSVorlagenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSWochenAbweichungen", ReplyAction:="*")>  _
        Function DeleteLSWochenAbweichungen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSWochenAbweichungenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSWochenAbweichungenResponse
        
        ''' <summary>
        ''' DeleteLSExportZeiten and DeleteLSImportZeiten target two different sets. Each has
        ''' matching Get and Insert operations with the same suffix.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSExportZeiten", ReplyAction:="*")>  _
        Function DeleteLSExportZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSExportZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSExportZeitenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSImportZeiten", ReplyAction:="*")>  _
        Function DeleteLSImportZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSImportZeitenResponse
        
        ''' <summary>
        ''' DeleteLSZulagen ends the first Delete run. The remaining Delete operations
        ''' (DeleteKunden, DeleteBenutzer, DeleteUpdateHistorie, DeleteLSData and DeleteProfil) are
        ''' declared after the Insert run, which has no effect on how they are called.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSZulagen", ReplyAction:="*")>  _
        Function DeleteLSZulagen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSZulagenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSZulagenResponse
        
        ''' <summary>
        ''' GetKundenDaten opens the 56 Get operations. Its write counterpart by suffix is
        ''' UpdateKundenDaten. It is distinct from GetKunden and from GetLSKunden.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetKundenDaten", ReplyAction:="*")>  _
        Function GetKundenDaten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetKundenDatenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetKundenDatenResponse
        
        ''' <summary>
        ''' GetUpdateHistorie and the shorter GetUpdateHis declared below are two separate
        ''' operations with different Actions. The contract writes this history through
        ''' UpdateHistorie and InsertUpdateHistorie and removes it through DeleteUpdateHistorie.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetUpdateHistorie", ReplyAction:="*")>  _
        Function GetUpdateHistorie(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetUpdateHistorieRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetUpdateHistorieResponse
        
        ''' <summary>
        ''' GetKunden has no LS prefix. Besides GetKundenDaten, its family has three differently
        ''' named writers, UpdateKunde, UpdateKunden and UpdateKundenDaten, plus the singular
        ''' InsertKunde and the plural DeleteKunden.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetKunden", ReplyAction:="*")>  _
        Function GetKunden(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetKundenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetKundenResponse
        
        ''' <summary>
        ''' The non-LS Benutzer family is complete in this contract with GetBenutzer,
        ''' InsertBenutzer, UpdateBenutzer and DeleteBenutzer. None of them shares an Action with
        ''' the LS-prefixed Benutzer operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetBenutzer", ReplyAction:="*")>  _
        Function GetBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetBenutzerResponse
        
        ''' <summary>
        ''' GetUpdateHis is a separate Action from GetUpdateHistorie. Calling one in place of the
        ''' other reaches a different handler.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetUpdateHis", ReplyAction:="*")>  _
        Function GetUpdateHis(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetUpdateHisRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetUpdateHisResponse
        
        ''' <summary>
        ''' GetProfils carries a trailing "s" that its companions InsertProfil, UpdateProfil and
        ''' DeleteProfil do not. The spelling is fixed in the Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetProfils", ReplyAction:="*")>  _
        Function GetProfils(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetProfilsRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetProfilsResponse
        
        ''' <summary>
        ''' GetEinstellungen and UpdateEinstellungen are the only non-LS settings operations.
        ''' GetLSEinstellungen reads the LS settings set.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetEinstellungen", ReplyAction:="*")>  _
        Function GetEinstellungen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetEinstellungenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetEinstellungenResponse
        
        ''' <summary>
        ''' GetNotizen is plural, while InsertNotiz, UpdateNotiz and DeleteNotiz are singular. All
        ''' four are non-LS.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetNotizen", ReplyAction:="*")>  _
        Function GetNotizen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetNotizenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetNotizenResponse
        
        ''' <summary>
        ''' GetLSAdressen begins the 46 LS Get operations in the same order as the Delete and Insert
        ''' runs. GetLSAdmin is appended after them without a Delete or Insert partner.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSAdressen", ReplyAction:="*")>  _
        Function GetLSAdressen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAdressenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAdressenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSAdressgruppen", ReplyAction:="*")>  _
        Function GetLSAdressgruppen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAdressgruppenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAdressgruppenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSAnfahrten", ReplyAction:="*")>  _
        Function GetLSAnfahrten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAnfahrtenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAnfahrtenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSArbeitszeitmodell", ReplyAction:="*")>  _
        Function GetLSArbeitszeitmodell(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSArbeitszeitmodellRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSArbeitszeitmodellResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSArtikel", ReplyAction:="*")>  _
        Function GetLSArtikel(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSArtikelRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSArtikelResponse
        
        ''' <summary>
        ''' GetLSAuftragsArtikel sits between DeleteLSAuftragArtikel and InsertLSAuftragsartikel in
        ''' spelling. Each of the three Actions must keep its own form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSAuftragsArtikel", ReplyAction:="*")>  _
        Function GetLSAuftragsArtikel(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAuftragsArtikelRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAuftragsArtikelResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSAufgaben", ReplyAction:="*")>  _
        Function GetLSAufgaben(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAufgabenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAufgabenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSAuftraege", ReplyAction:="*")>  _
        Function GetLSAuftraege(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAuftraegeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAuftraegeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSAusloesen", ReplyAction:="*")>  _
        Function GetLSAusloesen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAusloesenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAusloesenResponse
        
        ''' <summary>
        ''' GetLSImportAZM keeps the same out-of-alphabet position as its Delete and Insert
        ''' counterparts, between Ausloesen and Benutzer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSImportAZM", ReplyAction:="*")>  _
        Function GetLSImportAZM(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportAZMRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportAZMResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSBenutzer", ReplyAction:="*")>  _
        Function GetLSBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSBenutzerResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSBSDaten", ReplyAction:="*")>  _
        Function GetLSBSDaten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSBSDatenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSBSDatenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSCheckliste", ReplyAction:="*")>  _
        Function GetLSCheckliste(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSChecklisteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSChecklisteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSChecklisten", ReplyAction:="*")>  _
        Function GetLSChecklisten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSChecklistenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSChecklistenResponse
        
        ''' <summary>
        ''' GetLSDay and GetLSTage read two different sets with their own Actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSDay", ReplyAction:="*")>  _
        Function GetLSDay(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSDayRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSDayResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSEinstellungen", ReplyAction:="*")>  _
        Function GetLSEinstellungen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSEinstellungenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSEinstellungenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSFahrtkosten", ReplyAction:="*")>  _
        Function GetLSFahrtkosten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSFahrtkostenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSFahrtkostenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSFeiertage", ReplyAction:="*")>  _
        Function GetLSFeiertage(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSFeiertageRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSFeiertageResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSHaendler", ReplyAction:="*")>  _
        Function GetLSHaendler(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSHaendlerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSHaendlerResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSImportierteAuftragszeiten", ReplyAction:="*")>  _
        Function GetLSImportierteAuftragszeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportierteAuftragszeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportierteAuftragszeitenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSImportWA", ReplyAction:="*")>  _
        Function GetLSImportWA(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportWARequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportWAResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSImportTA", ReplyAction:="*")>  _
        Function GetLSImportTA(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportTARequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportTAResponse
        
        ''' <summary>
        ''' GetLSKFZs is the only member of the KFZ trio with a trailing "s".
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSKFZs", ReplyAction:="*")>  _
        Function GetLSKFZs(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSKFZsRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSKFZsResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSKontakte", ReplyAction:="*")>  _
        Function GetLSKontakte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSKontakteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSKontakteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSKostenstellen", ReplyAction:="*")>  _
        Function GetLSKostenstellen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSKostenstellenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSKostenstellenResponse
        
        ''' <summary>
        ''' GetLSImportKost is the Get partner of DeleteLSImportKostenstelle and
        ''' InsertLSImportKostenstelle, under a shortened suffix that is fixed in its Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSImportKost", ReplyAction:="*")>  _
        Function GetLSImportKost(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportKostRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportKostResponse
        
        ''' <summary>
        ''' GetLSKunden reads the LS customer set. The non-LS customer reads are GetKunden and
        ''' GetKundenDaten.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSKunden", ReplyAction:="*")>  _
        Function GetLSKunden(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSKundenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSKundenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSMaschinen", ReplyAction:="*")>  _
        Function GetLSMaschinen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSMaschinenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSMaschinenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSMessprotokolle", ReplyAction:="*")>  _
        Function GetLSMessprotokolle(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSMessprotokolleRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSMessprotokolleResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSMesswerte", ReplyAction:="*")>  _
        Function GetLSMesswerte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSMesswerteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSMesswerteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSMGWS", ReplyAction:="*")>  _
        Function GetLSMGWS(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSMGWSRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSMGWSResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSMobileGeraete", ReplyAction:="*")>  _
        Function GetLSMobileGeraete(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSMobileGeraeteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSMobileGeraeteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSMonate", ReplyAction:="*")>  _
        Function GetLSMonate(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSMonateRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSMonateResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSImportPersonal", ReplyAction:="*")>  _
        Function GetLSImportPersonal(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportPersonalRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportPersonalResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSProfile", ReplyAction:="*")>  _
        Function GetLSProfile(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSProfileRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSProfileResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSProjekte", ReplyAction:="*")>  _
        Function GetLSProjekte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSProjekteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSProjekteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSTage", ReplyAction:="*")>  _
        Function GetLSTage(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSTageRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSTageResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSTagesAbweichungen", ReplyAction:="*")>  _
        Function GetLSTagesAbweichungen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSTagesAbweichungenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSTagesAbweichungenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSTerminarten", ReplyAction:="*")>  _
        Function GetLSTerminarten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSTerminartenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSTerminartenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSTextbausteine", ReplyAction:="*")>  _
        Function GetLSTextbausteine(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSTextbausteineRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSTextbausteineResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSUeberstunden", ReplyAction:="*")>  _
        Function GetLSUeberstunden(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSUeberstundenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSUeberstundenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSVorlagen", ReplyAction:="*")>  _
        Function GetLSVorlagen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSVorlagenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSVorlagenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSWochenAbweichungen", ReplyAction:="*")>  _
        Function GetLSWochenAbweichungen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSWochenAbweichungenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSWochenAbweichungenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSExportZeiten", ReplyAction:="*")>  _
        Function GetLSExportZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSExportZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSExportZeitenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSImportZeiten", ReplyAction:="*")>  _
        Function GetLSImportZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSImportZeitenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSZulagen", ReplyAction:="*")>  _
        Function GetLSZulagen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSZulagenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSZulagenResponse
        
        ''' <summary>
        ''' GetLSAdmin is the one LS Get whose suffix appears in no Delete, Insert or Update
        ''' operation of this contract. It adds the 47th LS Get to the 46 mirrored ones.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetLSAdmin", ReplyAction:="*")>  _
        Function GetLSAdmin(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAdminRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetLSAdminResponse
        
        ''' <summary>
        ''' GetAdressgruppen closes the Get run and reads the non-LS group family, separate from
        ''' GetLSAdressgruppen.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/GetAdressgruppen", ReplyAction:="*")>  _
        Function GetAdressgruppen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetAdressgruppenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.GetAdressgruppenResponse
        
        ''' <summary>
        ''' UpdateKundenDaten opens the 12 Update operations. Only three of them carry the LS prefix
        ''' (UpdateLSBenutzerPW, UpdateLSProfile and UpdateLSBenutzer). For every other LS set this
        ''' contract offers Get, Insert and Delete but no Update.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/UpdateKundenDaten", ReplyAction:="*")>  _
        Function UpdateKundenDaten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateKundenDatenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateKundenDatenResponse
        
        ''' <summary>
        ''' UpdateLSBenutzerPW is a separate operation from UpdateLSBenutzer, with its own request
        ''' type and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/UpdateLSBenutzerPW", ReplyAction:="*")>  _
        Function UpdateLSBenutzerPW(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateLSBenutzerPWRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateLSBenutzerPWResponse
        
        ''' <summary>
        ''' UpdateKunde, UpdateKunden and UpdateKundenDaten are three different Actions. Choosing
        ''' among them selects a different handler, not a different mode of the same one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/UpdateKunde", ReplyAction:="*")>  _
        Function UpdateKunde(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateKundeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateKundeResponse
        
        ''' <summary>
        ''' UpdateLSProfile writes the LS profile set. UpdateProfil on the next operation writes the
        ''' non-LS one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/UpdateLSProfile", ReplyAction:="*")>  _
        Function UpdateLSProfile(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateLSProfileRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateLSProfileResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/UpdateProfil", ReplyAction:="*")>  _
        Function UpdateProfil(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateProfilRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateProfilResponse
        
        ''' <summary>
        ''' UpdateBenutzer is the non-LS Benutzer update. UpdateLSBenutzer further down is the LS
        ''' one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/UpdateBenutzer", ReplyAction:="*")>  _
        Function UpdateBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateBenutzerResponse
        
        ''' <summary>
        ''' UpdateEinstellungen is the only write operation for the non-LS settings, since no
        ''' InsertEinstellungen or DeleteEinstellungen is declared.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/UpdateEinstellungen", ReplyAction:="*")>  _
        Function UpdateEinstellungen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateEinstellungenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateEinstellungenResponse
        
        ''' <summary>
        ''' UpdateNotiz together with InsertNotiz, DeleteNotiz and GetNotizen covers all four
        ''' operation kinds for notes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/UpdateNotiz", ReplyAction:="*")>  _
        Function UpdateNotiz(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateNotizRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateNotizResponse
        
        ''' <summary>
        ''' UpdateHistorie is distinct from InsertUpdateHistorie, which begins the Insert run. The
        ''' two share a suffix only in part and have unrelated Actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/UpdateHistorie", ReplyAction:="*")>  _
        Function UpdateHistorie(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateHistorieRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateHistorieResponse
        
        ''' <summary>
        ''' UpdateLSBenutzer and UpdateLSBenutzerPW both take the LS Benutzer set but are dispatched
        ''' separately.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/UpdateLSBenutzer", ReplyAction:="*")>  _
        Function UpdateLSBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateLSBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateLSBenutzerResponse
        
        ''' <summary>
        ''' UpdateAdressgruppe is singular, like InsertAdressgruppe. The Get and Delete for the same
        ''' non-LS family use the plural Adressgruppen.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/UpdateAdressgruppe", ReplyAction:="*")>  _
        Function UpdateAdressgruppe(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateAdressgruppeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateAdressgruppeResponse
        
        ''' <summary>
        ''' UpdateKunden closes the Update run. It is the third customer update alongside
        ''' UpdateKunde and UpdateKundenDaten.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/UpdateKunden", ReplyAction:="*")>  _
        Function UpdateKunden(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateKundenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateKundenResponse
        
        ''' <summary>
        ''' InsertUpdateHistorie opens the 53 Insert operations even though its name also contains
        ''' "Update". Its Action ends in "/InsertUpdateHistorie" and matches nothing else.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertUpdateHistorie", ReplyAction:="*")>  _
        Function InsertUpdateHistorie(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertUpdateHistorieRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertUpdateHistorieResponse
        
        ''' <summary>
        ''' InsertKunde is singular while DeleteKunden is plural. Both belong to the non-LS customer
        ''' family.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertKunde", ReplyAction:="*")>  _
        Function InsertKunde(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertKundeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertKundeResponse
        
        ''' <summary>
        ''' InsertLSBenutzerData is an extra LS insert with no Get or Delete of the same suffix.
        ''' DeleteLSData shares only part of the name and is a different Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSBenutzerData", ReplyAction:="*")>  _
        Function InsertLSBenutzerData(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSBenutzerDataRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSBenutzerDataResponse
        
        ''' <summary>
        ''' InsertBenutzer is the non-LS Benutzer insert. InsertLSBenutzer is the LS one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertBenutzer", ReplyAction:="*")>  _
        Function InsertBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertBenutzerResponse
        
        ''' <summary>
        ''' InsertProfil writes the non-LS profile set, which GetProfils reads.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertProfil", ReplyAction:="*")>  _
        Function InsertProfil(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertProfilRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertProfilResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertNotiz", ReplyAction:="*")>  _
        Function InsertNotiz(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertNotizRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertNotizResponse
        
        ''' <summary>
        ''' InsertAdressgruppe is singular, as is UpdateAdressgruppe.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertAdressgruppe", ReplyAction:="*")>  _
        Function InsertAdressgruppe(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertAdressgruppeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertAdressgruppeResponse
        
        ''' <summary>
        ''' InsertLSAdressen begins the 46 LS Insert operations in the same order as the Delete and
        ''' Get runs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSAdressen", ReplyAction:="*")>  _
        Function InsertLSAdressen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAdressenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAdressenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSAdressgruppen", ReplyAction:="*")>  _
        Function InsertLSAdressgruppen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAdressgruppenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAdressgruppenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSAnfahrten", ReplyAction:="*")>  _
        Function InsertLSAnfahrten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAnfahrtenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAnfahrtenResponse
        
        ''' <summary>
        ''' InsertLSArbeitszeitmodelle is plural, unlike DeleteLSArbeitszeitmodell and
        ''' GetLSArbeitszeitmodell.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSArbeitszeitmodelle", ReplyAction:="*")>  _
        Function InsertLSArbeitszeitmodelle(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSArbeitszeitmodelleRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSArbeitszeitmodelleResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSArtikel", ReplyAction:="*")>  _
        Function InsertLSArtikel(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSArtikelRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSArtikelResponse
        
        ''' <summary>
        ''' InsertLSAuftragsartikel has a lower-case "a" that GetLSAuftragsArtikel does not. Action
        ''' matching is exact, so the casing cannot be aligned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSAuftragsartikel", ReplyAction:="*")>  _
        Function InsertLSAuftragsartikel(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAuftragsartikelRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAuftragsartikelResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSAufgaben", ReplyAction:="*")>  _
        Function InsertLSAufgaben(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAufgabenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAufgabenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSAuftraege", ReplyAction:="*")>  _
        Function InsertLSAuftraege(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAuftraegeRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAuftraegeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSAusloesen", ReplyAction:="*")>  _
        Function InsertLSAusloesen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAusloesenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSAusloesenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSImportAZM", ReplyAction:="*")>  _
        Function InsertLSImportAZM(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportAZMRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportAZMResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSBenutzer", ReplyAction:="*")>  _
        Function InsertLSBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSBenutzerResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSBSDaten", ReplyAction:="*")>  _
        Function InsertLSBSDaten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSBSDatenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSBSDatenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSCheckliste", ReplyAction:="*")>  _
        Function InsertLSCheckliste(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSChecklisteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSChecklisteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSChecklisten", ReplyAction:="*")>  _
        Function InsertLSChecklisten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSChecklistenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSChecklistenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSDay", ReplyAction:="*")>  _
        Function InsertLSDay(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSDayRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSDayResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSEinstellungen", ReplyAction:="*")>  _
        Function InsertLSEinstellungen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSEinstellungenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSEinstellungenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSFahrtkosten", ReplyAction:="*")>  _
        Function InsertLSFahrtkosten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSFahrtkostenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSFahrtkostenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSFeiertage", ReplyAction:="*")>  _
        Function InsertLSFeiertage(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSFeiertageRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSFeiertageResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSHaendler", ReplyAction:="*")>  _
        Function InsertLSHaendler(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSHaendlerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSHaendlerResponse
        
        ''' <summary>
        ''' InsertLSImportierteArbeitszeiten fills the position held by ImportierteAuftragszeiten in
        ''' the Delete and Get runs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSImportierteArbeitszeiten", ReplyAction:="*")>  _
        Function InsertLSImportierteArbeitszeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportierteArbeitszeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportierteArbeitszeitenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSImportWA", ReplyAction:="*")>  _
        Function InsertLSImportWA(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportWARequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportWAResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSImportTA", ReplyAction:="*")>  _
        Function InsertLSImportTA(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportTARequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportTAResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSKFZ", ReplyAction:="*")>  _
        Function InsertLSKFZ(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSKFZRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSKFZResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSKontakte", ReplyAction:="*")>  _
        Function InsertLSKontakte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSKontakteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSKontakteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSKostenstellen", ReplyAction:="*")>  _
        Function InsertLSKostenstellen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSKostenstellenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSKostenstellenResponse
        
        ''' <summary>
        ''' InsertLSImportKostenstelle matches DeleteLSImportKostenstelle, while the Get partner is
        ''' GetLSImportKost.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSImportKostenstelle", ReplyAction:="*")>  _
        Function InsertLSImportKostenstelle(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportKostenstelleRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportKostenstelleResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSKunden", ReplyAction:="*")>  _
        Function InsertLSKunden(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSKundenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSKundenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSMaschinen", ReplyAction:="*")>  _
        Function InsertLSMaschinen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSMaschinenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSMaschinenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSMessprotokolle", ReplyAction:="*")>  _
        Function InsertLSMessprotokolle(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSMessprotokolleRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSMessprotokolleResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSMesswerte", ReplyAction:="*")>  _
        Function InsertLSMesswerte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSMesswerteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSMesswerteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSMGWS", ReplyAction:="*")>  _
        Function InsertLSMGWS(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSMGWSRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSMGWSResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSMobileGeraete", ReplyAction:="*")>  _
        Function InsertLSMobileGeraete(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSMobileGeraeteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSMobileGeraeteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSMonate", ReplyAction:="*")>  _
        Function InsertLSMonate(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSMonateRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSMonateResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSImportPersonal", ReplyAction:="*")>  _
        Function InsertLSImportPersonal(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportPersonalRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportPersonalResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSProfile", ReplyAction:="*")>  _
        Function InsertLSProfile(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSProfileRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSProfileResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSProjekte", ReplyAction:="*")>  _
        Function InsertLSProjekte(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSProjekteRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSProjekteResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSTage", ReplyAction:="*")>  _
        Function InsertLSTage(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSTageRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSTageResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSTagesAbweichungen", ReplyAction:="*")>  _
        Function InsertLSTagesAbweichungen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSTagesAbweichungenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSTagesAbweichungenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSTerminarten", ReplyAction:="*")>  _
        Function InsertLSTerminarten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSTerminartenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSTerminartenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSTextbausteine", ReplyAction:="*")>  _
        Function InsertLSTextbausteine(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSTextbausteineRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSTextbausteineResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSUeberstunden", ReplyAction:="*")>  _
        Function InsertLSUeberstunden(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSUeberstundenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSUeberstundenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSVorlagen", ReplyAction:="*")>  _
        Function InsertLSVorlagen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSVorlagenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSVorlagenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSWochenAbweichungen", ReplyAction:="*")>  _
        Function InsertLSWochenAbweichungen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSWochenAbweichungenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSWochenAbweichungenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSExportZeiten", ReplyAction:="*")>  _
        Function InsertLSExportZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSExportZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSExportZeitenResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSImportZeiten", ReplyAction:="*")>  _
        Function InsertLSImportZeiten(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportZeitenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSImportZeitenResponse
        
        ''' <summary>
        ''' InsertLSZulagen ends the Insert run. The Delete operations that follow belong to the
        ''' non-LS families, apart from DeleteLSData.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/InsertLSZulagen", ReplyAction:="*")>  _
        Function InsertLSZulagen(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSZulagenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.InsertLSZulagenResponse
        
        ''' <summary>
        ''' DeleteKunden removes from the non-LS customer family. It is not the same Action as
        ''' DeleteLSKunden.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteKunden", ReplyAction:="*")>  _
        Function DeleteKunden(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteKundenRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteKundenResponse
        
        ''' <summary>
        ''' DeleteBenutzer completes the non-LS Benutzer family of Get, Insert, Update and Delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteBenutzer", ReplyAction:="*")>  _
        Function DeleteBenutzer(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteBenutzerRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteBenutzerResponse
        
        ''' <summary>
        ''' DeleteUpdateHistorie pairs with InsertUpdateHistorie by suffix. Its reads are
        ''' GetUpdateHistorie and GetUpdateHis.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteUpdateHistorie", ReplyAction:="*")>  _
        Function DeleteUpdateHistorie(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteUpdateHistorieRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteUpdateHistorieResponse
        
        ''' <summary>
        ''' DeleteLSData has no Get or Insert with the same suffix in this contract. Its request
        ''' type defines what it targets.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteLSData", ReplyAction:="*")>  _
        Function DeleteLSData(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSDataRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteLSDataResponse
        
        ''' <summary>
        ''' DeleteProfil is the last operation and removes from the non-LS profile family of
        ''' GetProfils, InsertProfil and UpdateProfil.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.registration-service.example/Registrierung/DeleteProfil", ReplyAction:="*")>  _
        Function DeleteProfil(ByVal request As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteProfilRequest) As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.DeleteProfilResponse
        
    End Interface
    
End Namespace
