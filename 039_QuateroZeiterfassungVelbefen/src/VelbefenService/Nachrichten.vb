' The message contracts of VelbefenService that its client (ServiceSoapClient.vb) builds and reads:
' one Request/Response wrapper per operation, written from the client's calls.
Namespace VelbefenService

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateTextbausteineRequest
        ''' <summary>
        ''' IsWrapped is False, so this field becomes the only child of the SOAP body, named
        ''' UpdateTextbausteine. The service picks the operation from that element name and
        ''' namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateTextbausteine", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateTextbausteineRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateTextbausteineResponse
        ''' <summary>
        ''' The reply must hold an UpdateTextbausteineResponse element in the same namespace. Its
        ''' body class declares no members, so a successful call yields no value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateTextbausteineResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateTextbausteineResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateTextbausteineResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMobileGeraeteRequest
        ''' <summary>
        ''' This is the UpdateMobileGeraete request element. Changing Name or Namespace would send
        ''' an element the service does not match, so both must stay as the service defines them.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMobileGeraete", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMobileGeraeteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMobileGeraeteResponse
        ''' <summary>
        ''' The response body is empty, so the caller learns of success only because no SOAP fault
        ''' came back.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMobileGeraeteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMobileGeraeteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateMobileGeraeteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateWebServiceMobileGeraeteRequest
        ''' <summary>
        ''' This is the UpdateWebServiceMobileGeraete request element. Order 0 puts it first in the
        ''' body, which only matters if a second body member is ever added next to it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateWebServiceMobileGeraete", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateWebServiceMobileGeraeteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateWebServiceMobileGeraeteResponse
        ''' <summary>
        ''' UpdateWebServiceMobileGeraeteResponseBody has no data members, so the reply element may
        ''' be empty and nothing is read from it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateWebServiceMobileGeraeteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateWebServiceMobileGeraeteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateWebServiceMobileGeraeteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKostenstellenRequest
        ''' <summary>
        ''' The body of the UpdateKostenstellen call goes straight under the SOAP body with no extra
        ''' wrapper, because IsWrapped is False.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKostenstellen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKostenstellenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKostenstellenResponse
        ''' <summary>
        ''' UpdateKostenstellenResponse carries no data. Its body is an empty data contract, so the
        ''' deserializer accepts an empty element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKostenstellenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKostenstellenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateKostenstellenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAZMsRequest
        ''' <summary>
        ''' For UpdateAZMs the request element name is the bare operation name; the matching reply
        ''' element adds the suffix Response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAZMs", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAZMsRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAZMsResponse
        ''' <summary>
        ''' There is no result member, so UpdateAZMs returns nothing to the caller, unlike
        ''' InsertZeit, whose reply holds an Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAZMsResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAZMsResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateAZMsResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateHaendlerRequest
        ''' <summary>
        ''' This is the UpdateHaendler request element, qualified with the same namespace that the
        ''' response body contract uses.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateHaendler", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateHaendlerRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateHaendlerResponse
        ''' <summary>
        ''' The UpdateHaendlerResponse body is an empty contract, so errors can only come back as
        ''' SOAP faults, never as a result value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateHaendlerResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateHaendlerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateHaendlerResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateArtikelRequest
        ''' <summary>
        ''' This is the UpdateArtikel request element. UpdateOneArtikel has its own separate element
        ''' and message pair.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateArtikel", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateArtikelRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateArtikelResponse
        ''' <summary>
        ''' Nothing is deserialized from UpdateArtikelResponse beyond the element itself, because
        ''' its body has no data members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateArtikelResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateArtikelResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateArtikelResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMessprotokolRequest
        ''' <summary>
        ''' This is the UpdateMessprotokol request element. The Name string here must match the
        ''' service's operation name letter for letter.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMessprotokol", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMessprotokolRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMessprotokolResponse
        ''' <summary>
        ''' UpdateMessprotokolResponse returns no data; only a fault would tell the caller that the
        ''' update failed.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMessprotokolResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMessprotokolResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateMessprotokolResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateChecklistenRequest
        ''' <summary>
        ''' The UpdateChecklisten request element sits directly in the SOAP body. It is a different
        ''' operation from UpdateCheckliste and UpdateChecklisteBenutzer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateChecklisten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateChecklistenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateChecklistenResponse
        ''' <summary>
        ''' The reply element UpdateChecklistenResponse is expected but empty, because its body
        ''' class declares no serializable members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateChecklistenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateChecklistenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateChecklistenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateVorlageRequest
        ''' <summary>
        ''' This is the UpdateVorlage request element, placed first in the body because of Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateVorlage", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateVorlageRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateVorlageResponse
        ''' <summary>
        ''' UpdateVorlageResponse has an empty body, so the operation completes with no value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateVorlageResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateVorlageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateVorlageResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKontaktRequest
        ''' <summary>
        ''' This is the UpdateKontakt request element for a single entry; UpdateKontakte uses its
        ''' own separate element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKontakt", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKontaktRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKontaktResponse
        ''' <summary>
        ''' The UpdateKontaktResponse body declares nothing, so an empty reply element is the normal
        ''' successful case.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKontaktResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKontaktResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateKontaktResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKundeRequest
        ''' <summary>
        ''' This is the UpdateKunde request element; the plural UpdateKunden goes through its own
        ''' request and response pair.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKunde", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKundeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKundeResponse
        ''' <summary>
        ''' Nothing comes back in UpdateKundeResponse; any service error has to arrive as a fault.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKundeResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKundeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateKundeResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateProjektRequest
        ''' <summary>
        ''' This is the UpdateProjekt request element. Name and Namespace together identify the
        ''' operation on the service side.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateProjekt", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateProjektRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateProjektResponse
        ''' <summary>
        ''' The UpdateProjektResponse body is empty, so no return value is available to the caller.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateProjektResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateProjektResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateProjektResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMesswertRequest
        ''' <summary>
        ''' This is the UpdateMesswert request element for one entry; UpdateMesswerte has its own
        ''' separate element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMesswert", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMesswertRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMesswertResponse
        ''' <summary>
        ''' UpdateMesswertResponse holds no members, so success shows only as a reply without a
        ''' fault.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMesswertResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMesswertResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateMesswertResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateChecklisteRequest
        ''' <summary>
        ''' This is the UpdateCheckliste request element, which is kept apart from UpdateChecklisten
        ''' and UpdateChecklisteBenutzer by its exact name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateCheckliste", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateChecklisteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateChecklisteResponse
        ''' <summary>
        ''' The UpdateChecklisteResponse reply carries nothing, because its body contract is empty.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateChecklisteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateChecklisteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateChecklisteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateABestRequest
        ''' <summary>
        ''' This is the UpdateABest request element. UpdateABestell is a separate operation with its
        ''' own element name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateABest", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateABestRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateABestResponse
        ''' <summary>
        ''' UpdateABestResponse has an empty body, so the call gives back no value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateABestResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateABestResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateABestResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAZMRequest
        ''' <summary>
        ''' This is the UpdateAZM request element for one model; UpdateAZMs has its own separate
        ''' element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAZM", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAZMRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAZMResponse
        ''' <summary>
        ''' The UpdateAZMResponse body declares nothing to read, so an empty element is the expected
        ''' reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAZMResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAZMResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateAZMResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateOneArtikelRequest
        ''' <summary>
        ''' This is the UpdateOneArtikel request element, which is separate on the wire from
        ''' UpdateArtikel.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOneArtikel", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateOneArtikelRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateOneArtikelResponse
        ''' <summary>
        ''' UpdateOneArtikelResponse yields no value; only a fault would show that the call failed.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOneArtikelResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateOneArtikelResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateOneArtikelResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAufgabenRequest
        ''' <summary>
        ''' This is the UpdateAufgaben request element, written as the direct child of the SOAP
        ''' body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAufgaben", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAufgabenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAufgabenResponse
        ''' <summary>
        ''' The UpdateAufgabenResponse body is an empty contract, so nothing is deserialized from
        ''' it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAufgabenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAufgabenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateAufgabenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateChecklisteBenutzerRequest
        ''' <summary>
        ''' This is the UpdateChecklisteBenutzer request element. The element name is the only thing
        ''' on the wire that sets it apart from the other checklist updates.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateChecklisteBenutzer", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateChecklisteBenutzerRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateChecklisteBenutzerResponse
        ''' <summary>
        ''' UpdateChecklisteBenutzerResponse returns no data, because its body class has no members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateChecklisteBenutzerResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateChecklisteBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateChecklisteBenutzerResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKontakteRequest
        ''' <summary>
        ''' This is the UpdateKontakte request element for the plural operation; the single-entry
        ''' form is UpdateKontakt.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKontakte", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKontakteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKontakteResponse
        ''' <summary>
        ''' The UpdateKontakteResponse body is empty, so the call only tells the caller that no
        ''' fault occurred.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKontakteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKontakteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateKontakteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMesswerteRequest
        ''' <summary>
        ''' This is the UpdateMesswerte request element, in the same namespace as every other body
        ''' member in this file.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMesswerte", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMesswerteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMesswerteResponse
        ''' <summary>
        ''' UpdateMesswerteResponse returns nothing readable, because its body declares no data
        ''' members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMesswerteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMesswerteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateMesswerteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateBSDatenVNRRequest
        ''' <summary>
        ''' This is the UpdateBSDatenVNR request element. UpdateBSDaten and UpdateBSDatenAll are
        ''' separate operations with their own element names.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateBSDatenVNR", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateBSDatenVNRRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateBSDatenVNRResponse
        ''' <summary>
        ''' The UpdateBSDatenVNRResponse body is empty, so there is no result for the caller to
        ''' check.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateBSDatenVNRResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateBSDatenVNRResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateBSDatenVNRResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertZeitRequest
        ''' <summary>
        ''' This is the InsertZeit request element. Unlike the update calls, this operation's reply
        ''' does carry a value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertZeit", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertZeitRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertZeitResponse
        ''' <summary>
        ''' The reply element InsertZeitResponse wraps InsertZeitResponseBody, which holds the
        ''' single InsertZeitResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertZeitResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertZeitResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertZeitResponseBody
        ''' <summary>
        ''' This is the only value in the reply. If the element is missing, the field keeps the
        ''' Integer default 0, so a 0 result cannot be told apart from no result.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertZeitResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertZeitenRequest
        ''' <summary>
        ''' This is the InsertZeiten request element for the plural form. Its reply uses
        ''' ArrayOfString instead of the single Integer of InsertZeit.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertZeiten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertZeitenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertZeitenResponse
        ''' <summary>
        ''' The InsertZeitenResponse element carries InsertZeitenResponseBody with one result
        ''' member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertZeitenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertZeitenResponseBody
        ''' <summary>
        ''' The plural insert reports back through ArrayOfString. A nil or missing element leaves
        ''' the field Nothing, so callers must check it before use.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertZeitenResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertABestellRequest
        ''' <summary>
        ''' This is the InsertABestell request element for a single entry; InsertABestells is the
        ''' plural operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertABestell", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertABestellRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertABestellResponse
        ''' <summary>
        ''' The InsertABestellResponse element wraps a body with one Integer result.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertABestellResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertABestellResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertABestellResponseBody
        ''' <summary>
        ''' Order 0 makes this the first child of the response body. If the element is absent, the
        ''' value stays 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertABestellResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertABestellsRequest
        ''' <summary>
        ''' This is the InsertABestells request element. Its reply type is ArrayOfString, not an
        ''' Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertABestells", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertABestellsRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertABestellsResponse
        ''' <summary>
        ''' The InsertABestellsResponse element maps to a body with a single ArrayOfString member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertABestellsResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertABestellsResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertABestellsResponseBody
        ''' <summary>
        ''' This is the result of the plural InsertABestells call. It stays Nothing when the service
        ''' sends nil or leaves the element out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertABestellsResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAuftraegeRequest
        ''' <summary>
        ''' This is the InsertAuftraege request element. The plural form answers with ArrayOfString,
        ''' while InsertAuftrag answers with one Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAuftraege", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAuftraegeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAuftraegeResponse
        ''' <summary>
        ''' The reply is recognised only if its element is named InsertAuftraegeResponse in the
        ''' shared namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAuftraegeResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAuftraegeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertAuftraegeResponseBody
        ''' <summary>
        ''' This field receives the InsertAuftraege result. Check it for Nothing, because a nil or
        ''' missing element is not turned into an empty value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertAuftraegeResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAuftragRequest
        ''' <summary>
        ''' This is the InsertAuftrag request element for a single entry.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAuftrag", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAuftragRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAuftragResponse
        ''' <summary>
        ''' The InsertAuftragResponse element carries InsertAuftragResponseBody with its one Integer
        ''' member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAuftragResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAuftragResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertAuftragResponseBody
        ''' <summary>
        ''' The single Integer returned by InsertAuftrag defaults to 0 when the reply omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertAuftragResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertBenutzerRequest
        ''' <summary>
        ''' This is the InsertBenutzer request element; the plural InsertBenutzers returns
        ''' ArrayOfString instead.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertBenutzer", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertBenutzerRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertBenutzerResponse
        ''' <summary>
        ''' The InsertBenutzerResponse element wraps the body holding InsertBenutzerResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertBenutzerResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertBenutzerResponseBody
        ''' <summary>
        ''' This is the Integer answer of InsertBenutzer. A missing element leaves 0, the same as an
        ''' explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertBenutzerResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAdresseRequest
        ''' <summary>
        ''' This is the InsertAdresse request element; InsertAdressen is the plural counterpart.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAdresse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAdresseRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAdresseResponse
        ''' <summary>
        ''' The reply element must be InsertAdresseResponse for the body to be read.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAdresseResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAdresseResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertAdresseResponseBody
        ''' <summary>
        ''' This is the Integer outcome of InsertAdresse, and it is 0 if the service sends no value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertAdresseResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertArtikelRequest
        ''' <summary>
        ''' This is the InsertArtikel request element; InsertArtikels is the plural version with an
        ''' ArrayOfString reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertArtikel", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertArtikelRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertArtikelResponse
        ''' <summary>
        ''' The InsertArtikelResponse element wraps a body with one Integer member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertArtikelResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertArtikelResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertArtikelResponseBody
        ''' <summary>
        ''' This is the Integer result of InsertArtikel. If it is absent from the reply, it stays at
        ''' the default 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertArtikelResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertProjektRequest
        ''' <summary>
        ''' This is the InsertProjekt request element; InsertProjekte returns ArrayOfString instead.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertProjekt", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertProjektRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertProjektResponse
        ''' <summary>
        ''' The InsertProjektResponse element carries the body holding InsertProjektResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertProjektResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertProjektResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertProjektResponseBody
        ''' <summary>
        ''' This is the Integer returned by InsertProjekt, with 0 as the default when the element is
        ''' missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertProjektResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMonatRequest
        ''' <summary>
        ''' This is the InsertMonat request element for a single month record; InsertMonate is
        ''' separate and returns nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMonat", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMonatRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMonatResponse
        ''' <summary>
        ''' The InsertMonatResponse element wraps InsertMonatResponseBody with one Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMonatResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMonatResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertMonatResponseBody
        ''' <summary>
        ''' This is the Integer result of InsertMonat, left at 0 when the service omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertMonatResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMonateRequest
        ''' <summary>
        ''' This is the InsertMonate request element. Unlike InsertMonat, its reply has no result
        ''' member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMonate", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMonateRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMonateResponse
        ''' <summary>
        ''' InsertMonateResponseBody is empty, so the plural month insert gives back nothing, not
        ''' even a count or a list.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMonateResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMonateResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertMonateResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertBenutzersRequest
        ''' <summary>
        ''' This is the InsertBenutzers request element; its reply uses ArrayOfString.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertBenutzers", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertBenutzersRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertBenutzersResponse
        ''' <summary>
        ''' The InsertBenutzersResponse element wraps a body with one ArrayOfString member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertBenutzersResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertBenutzersResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertBenutzersResponseBody
        ''' <summary>
        ''' This is the plural user insert result. It stays Nothing when the service sends nil or
        ''' leaves the element out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertBenutzersResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAdressenRequest
        ''' <summary>
        ''' This is the InsertAdressen request element, answered with ArrayOfString rather than one
        ''' Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAdressen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAdressenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAdressenResponse
        ''' <summary>
        ''' The reply is read from an element named InsertAdressenResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAdressenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAdressenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertAdressenResponseBody
        ''' <summary>
        ''' This is the result of InsertAdressen. Callers must expect Nothing when the element is
        ''' nil or missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertAdressenResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKundenRequest
        ''' <summary>
        ''' This is the InsertKunden request element; the single form InsertKunde returns an
        ''' Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKunden", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKundenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKundenResponse
        ''' <summary>
        ''' The InsertKundenResponse element carries the body with InsertKundenResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKundenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKundenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertKundenResponseBody
        ''' <summary>
        ''' This is the ArrayOfString answer to InsertKunden, which is Nothing if the service
        ''' returns nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertKundenResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertProjekteRequest
        ''' <summary>
        ''' This is the InsertProjekte request element for the plural project insert.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertProjekte", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertProjekteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertProjekteResponse
        ''' <summary>
        ''' The InsertProjekteResponse element wraps a body with one ArrayOfString field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertProjekteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertProjekteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertProjekteResponseBody
        ''' <summary>
        ''' This field holds the result of InsertProjekte. A nil or missing element leaves it
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertProjekteResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKostenstelleRequest
        ''' <summary>
        ''' This is the InsertKostenstelle request element. It is the only single insert in this
        ''' file whose reply is a String.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKostenstelle", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKostenstelleRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKostenstelleResponse
        ''' <summary>
        ''' The InsertKostenstelleResponse element wraps the body holding a String result.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKostenstelleResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKostenstelleResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertKostenstelleResponseBody
        ''' <summary>
        ''' Unlike the Integer results of the other single inserts, this value is a String, and it
        ''' stays Nothing when the reply omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertKostenstelleResult As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAusloeseRequest
        ''' <summary>
        ''' This is the InsertAusloese request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAusloese", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAusloeseRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAusloeseResponse
        ''' <summary>
        ''' The InsertAusloeseResponse element carries the body with one Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAusloeseResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAusloeseResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertAusloeseResponseBody
        ''' <summary>
        ''' This is the Integer returned by InsertAusloese. An absent element leaves 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertAusloeseResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertFahrtkostenRequest
        ''' <summary>
        ''' This is the InsertFahrtkosten request element, written as the direct child of the SOAP
        ''' body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertFahrtkosten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertFahrtkostenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertFahrtkostenResponse
        ''' <summary>
        ''' The reply element InsertFahrtkostenResponse maps onto a body with one Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertFahrtkostenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertFahrtkostenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertFahrtkostenResponseBody
        ''' <summary>
        ''' This is the Integer result of InsertFahrtkosten, 0 by default when no element arrives.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertFahrtkostenResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMaschineRequest
        ''' <summary>
        ''' This is the InsertMaschine request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMaschine", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMaschineRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMaschineResponse
        ''' <summary>
        ''' The InsertMaschineResponse element wraps the body holding InsertMaschineResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMaschineResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMaschineResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertMaschineResponseBody
        ''' <summary>
        ''' This is the Integer reply of InsertMaschine, defaulting to 0 when missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertMaschineResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertTerminartRequest
        ''' <summary>
        ''' This is the InsertTerminart request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertTerminart", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertTerminartRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertTerminartResponse
        ''' <summary>
        ''' The InsertTerminartResponse element carries a body with one Integer field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertTerminartResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertTerminartResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertTerminartResponseBody
        ''' <summary>
        ''' This is the Integer result of InsertTerminart, left at 0 if the service leaves it out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertTerminartResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAnfahrtRequest
        ''' <summary>
        ''' This is the InsertAnfahrt request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAnfahrt", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAnfahrtRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAnfahrtResponse
        ''' <summary>
        ''' The InsertAnfahrtResponse element maps to a body with one Integer member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAnfahrtResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAnfahrtResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertAnfahrtResponseBody
        ''' <summary>
        ''' This is the Integer outcome of InsertAnfahrt. A missing element reads as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertAnfahrtResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKFZRequest
        ''' <summary>
        ''' This is the InsertKFZ request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKFZ", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKFZRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKFZResponse
        ''' <summary>
        ''' The InsertKFZResponse element wraps the body holding InsertKFZResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKFZResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKFZResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertKFZResponseBody
        ''' <summary>
        ''' This is the Integer returned by InsertKFZ, and it is 0 when the reply has no such
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertKFZResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertADGruppeRequest
        ''' <summary>
        ''' This is the InsertADGruppe request element for one entry; InsertADGruppen returns
        ''' ArrayOfString instead.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertADGruppe", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertADGruppeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertADGruppeResponse
        ''' <summary>
        ''' The reply must be named InsertADGruppeResponse for its body to be read.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertADGruppeResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertADGruppeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertADGruppeResponseBody
        ''' <summary>
        ''' This is the Integer result of InsertADGruppe, defaulting to 0 if omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertADGruppeResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertProfilRequest
        ''' <summary>
        ''' This is the InsertProfil request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertProfil", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertProfilRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertProfilResponse
        ''' <summary>
        ''' The InsertProfilResponse element carries the body with one Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertProfilResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertProfilResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertProfilResponseBody
        ''' <summary>
        ''' This is the Integer returned by InsertProfil, which is 0 when the service sends no
        ''' value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertProfilResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertTextbausteinRequest
        ''' <summary>
        ''' This is the InsertTextbaustein request element for one entry; InsertTextbausteine is the
        ''' plural call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertTextbaustein", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertTextbausteinRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertTextbausteinResponse
        ''' <summary>
        ''' The InsertTextbausteinResponse element wraps a body with a single Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertTextbausteinResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertTextbausteinResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertTextbausteinResponseBody
        ''' <summary>
        ''' This is the Integer answer of InsertTextbaustein, left at 0 when the element is absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertTextbausteinResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMobilesGeraetRequest
        ''' <summary>
        ''' This is the InsertMobilesGeraet request element. InsertWebServiceMobilesGeraet is a
        ''' separate operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMobilesGeraet", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMobilesGeraetRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMobilesGeraetResponse
        ''' <summary>
        ''' The InsertMobilesGeraetResponse element carries InsertMobilesGeraetResponseBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMobilesGeraetResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMobilesGeraetResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertMobilesGeraetResponseBody
        ''' <summary>
        ''' This is the Integer result of InsertMobilesGeraet, 0 if the reply omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertMobilesGeraetResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertWebServiceMobilesGeraetRequest
        ''' <summary>
        ''' This is the InsertWebServiceMobilesGeraet request element, which is separate from
        ''' InsertMobilesGeraet on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertWebServiceMobilesGeraet", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertWebServiceMobilesGeraetRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertWebServiceMobilesGeraetResponse
        ''' <summary>
        ''' The reply element InsertWebServiceMobilesGeraetResponse wraps a body with one Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertWebServiceMobilesGeraetResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertWebServiceMobilesGeraetResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertWebServiceMobilesGeraetResponseBody
        ''' <summary>
        ''' This is the Integer returned by InsertWebServiceMobilesGeraet, defaulting to 0 when
        ''' missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertWebServiceMobilesGeraetResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertIAuftragsZeitenRequest
        ''' <summary>
        ''' This is the InsertIAuftragsZeiten request element; the reply is ArrayOfString.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertIAuftragsZeiten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertIAuftragsZeitenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertIAuftragsZeitenResponse
        ''' <summary>
        ''' The InsertIAuftragsZeitenResponse element carries a body with one ArrayOfString field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertIAuftragsZeitenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertIAuftragsZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertIAuftragsZeitenResponseBody
        ''' <summary>
        ''' This is the result of InsertIAuftragsZeiten, which stays Nothing when the service sends
        ''' nil or nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertIAuftragsZeitenResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKostenstellenRequest
        ''' <summary>
        ''' This is the InsertKostenstellen request element. The plural form answers with
        ''' ArrayOfString, while InsertKostenstelle answers with a String.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKostenstellen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKostenstellenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKostenstellenResponse
        ''' <summary>
        ''' The InsertKostenstellenResponse element wraps the body holding
        ''' InsertKostenstellenResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKostenstellenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKostenstellenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertKostenstellenResponseBody
        ''' <summary>
        ''' This is the ArrayOfString result of InsertKostenstellen. Check it for Nothing before
        ''' reading it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertKostenstellenResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAZMsRequest
        ''' <summary>
        ''' This is the InsertAZMs request element. Unlike most plural inserts, this one returns no
        ''' value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAZMs", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAZMsRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAZMsResponse
        ''' <summary>
        ''' InsertAZMsResponseBody declares no members, so the call ends without any result.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAZMsResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAZMsResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertAZMsResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertHaendlerRequest
        ''' <summary>
        ''' This is the InsertHaendler request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertHaendler", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertHaendlerRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertHaendlerResponse
        ''' <summary>
        ''' The InsertHaendlerResponse element carries a body with one Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertHaendlerResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertHaendlerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertHaendlerResponseBody
        ''' <summary>
        ''' This is the Integer result of InsertHaendler. An absent element leaves 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertHaendlerResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMessprotokolRequest
        ''' <summary>
        ''' This is the InsertMessprotokol request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMessprotokol", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMessprotokolRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMessprotokolResponse
        ''' <summary>
        ''' The InsertMessprotokolResponse element wraps InsertMessprotokolResponseBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMessprotokolResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMessprotokolResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertMessprotokolResponseBody
        ''' <summary>
        ''' This is the Integer returned by InsertMessprotokol, 0 when the reply leaves it out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertMessprotokolResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertChecklistenRequest
        ''' <summary>
        ''' This is the InsertChecklisten request element. Despite the plural name, its reply holds
        ''' a single Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertChecklisten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertChecklistenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertChecklistenResponse
        ''' <summary>
        ''' The InsertChecklistenResponse element carries a body with one Integer member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertChecklistenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertChecklistenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertChecklistenResponseBody
        ''' <summary>
        ''' This is one Integer rather than ArrayOfString, unlike InsertCheckliste. It defaults to 0
        ''' if missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertChecklistenResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertVorlageRequest
        ''' <summary>
        ''' This is the InsertVorlage request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertVorlage", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertVorlageRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertVorlageResponse
        ''' <summary>
        ''' The InsertVorlageResponse element wraps the body holding InsertVorlageResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertVorlageResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertVorlageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertVorlageResponseBody
        ''' <summary>
        ''' This is the Integer answer of InsertVorlage, left at 0 when the service omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertVorlageResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertExportZeitenRequest
        ''' <summary>
        ''' This is the InsertExportZeiten request element; its reply carries no result member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertExportZeiten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertExportZeitenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertExportZeitenResponse
        ''' <summary>
        ''' InsertExportZeitenResponseBody is empty, so nothing comes back from this insert.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertExportZeitenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertExportZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertExportZeitenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKontaktRequest
        ''' <summary>
        ''' This is the InsertKontakt request element. Unlike InsertKunde, it returns no Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKontakt", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKontaktRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKontaktResponse
        ''' <summary>
        ''' InsertKontaktResponseBody has no data members, so the call yields no value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKontaktResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKontaktResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertKontaktResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKundeRequest
        ''' <summary>
        ''' This is the InsertKunde request element for one entry; InsertKunden returns
        ''' ArrayOfString.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKunde", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKundeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKundeResponse
        ''' <summary>
        ''' The InsertKundeResponse element carries a body with one Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKundeResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKundeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertKundeResponseBody
        ''' <summary>
        ''' This is the Integer result of InsertKunde, which reads as 0 when the element is absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertKundeResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMesswertRequest
        ''' <summary>
        ''' This is the InsertMesswert request element; InsertMesswerte is the plural call with an
        ''' ArrayOfString reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMesswert", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMesswertRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMesswertResponse
        ''' <summary>
        ''' The InsertMesswertResponse element wraps a body with a single Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMesswertResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMesswertResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertMesswertResponseBody
        ''' <summary>
        ''' This is the Integer returned by InsertMesswert, 0 by default when missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertMesswertResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertADGruppenRequest
        ''' <summary>
        ''' This is the InsertADGruppen request element, answered with ArrayOfString.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertADGruppen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertADGruppenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertADGruppenResponse
        ''' <summary>
        ''' The InsertADGruppenResponse element carries InsertADGruppenResponseBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertADGruppenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertADGruppenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertADGruppenResponseBody
        ''' <summary>
        ''' This is the result of InsertADGruppen, which stays Nothing when the service returns nil
        ''' or omits the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertADGruppenResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertTextbausteineRequest
        ''' <summary>
        ''' This is the InsertTextbausteine request element for the plural insert.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertTextbausteine", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertTextbausteineRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertTextbausteineResponse
        ''' <summary>
        ''' The reply element InsertTextbausteineResponse wraps a body with one ArrayOfString.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertTextbausteineResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertTextbausteineResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertTextbausteineResponseBody
        ''' <summary>
        ''' This is the ArrayOfString answer to InsertTextbausteine. It may be Nothing, so callers
        ''' should test it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertTextbausteineResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAZMRequest
        ''' <summary>
        ''' This is the InsertAZM request element. This single insert returns nothing, unlike most
        ''' single inserts here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAZM", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAZMRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAZMResponse
        ''' <summary>
        ''' InsertAZMResponseBody declares no members, so the operation gives no result back.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAZMResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAZMResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertAZMResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertArtikelsRequest
        ''' <summary>
        ''' This is the InsertArtikels request element; the reply is ArrayOfString.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertArtikels", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertArtikelsRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertArtikelsResponse
        ''' <summary>
        ''' The InsertArtikelsResponse element carries the body holding InsertArtikelsResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertArtikelsResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertArtikelsResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertArtikelsResponseBody
        ''' <summary>
        ''' This is the result of InsertArtikels, left as Nothing when the element is nil or
        ''' missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertArtikelsResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAufgabeRequest
        ''' <summary>
        ''' This is the InsertAufgabe request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAufgabe", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAufgabeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAufgabeResponse
        ''' <summary>
        ''' The InsertAufgabeResponse element wraps a body with one Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAufgabeResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertAufgabeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertAufgabeResponseBody
        ''' <summary>
        ''' This is the Integer returned by InsertAufgabe, 0 when the reply has no value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertAufgabeResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertChecklisteRequest
        ''' <summary>
        ''' This is the InsertCheckliste request element. Its reply is ArrayOfString, while
        ''' InsertChecklisten returns one Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertCheckliste", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertChecklisteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertChecklisteResponse
        ''' <summary>
        ''' The InsertChecklisteResponse element carries a body with one ArrayOfString field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertChecklisteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertChecklisteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertChecklisteResponseBody
        ''' <summary>
        ''' This is the ArrayOfString result of InsertCheckliste, which stays Nothing when the
        ''' service sends nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertChecklisteResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKontakteRequest
        ''' <summary>
        ''' This is the InsertKontakte request element. Like InsertKontakt, it returns nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKontakte", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKontakteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKontakteResponse
        ''' <summary>
        ''' InsertKontakteResponseBody is empty, so no result is delivered to the caller.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKontakteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertKontakteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertKontakteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMesswerteRequest
        ''' <summary>
        ''' This is the InsertMesswerte request element, answered with ArrayOfString.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMesswerte", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMesswerteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertMesswerteResponse
        ''' <summary>
        ''' The InsertMesswerteResponse element wraps InsertMesswerteResponseBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertMesswerteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertMesswerteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertMesswerteResponseBody
        ''' <summary>
        ''' This is the result of InsertMesswerte. A nil or missing element leaves it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertMesswerteResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertOneChecklisteRequest
        ''' <summary>
        ''' This is the InsertOneCheckliste request element, which is separate from InsertCheckliste
        ''' and returns an Integer instead of ArrayOfString.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertOneCheckliste", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertOneChecklisteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertOneChecklisteResponse
        ''' <summary>
        ''' The InsertOneChecklisteResponse element carries a body with one Integer member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertOneChecklisteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertOneChecklisteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertOneChecklisteResponseBody
        ''' <summary>
        ''' This is the Integer result of InsertOneCheckliste, 0 if the service leaves it out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertOneChecklisteResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanAZMRequest
        ''' <summary>
        ''' This is the InsertEvrovanAZM request element. All six InsertEvrovan replies in this file
        ''' have empty bodies.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanAZM", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanAZMRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanAZMResponse
        ''' <summary>
        ''' InsertEvrovanAZMResponseBody declares nothing, so the call returns no value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanAZMResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanAZMResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertEvrovanAZMResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanBSDatenRequest
        ''' <summary>
        ''' This is the InsertEvrovanBSDaten request element, written directly under the SOAP body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanBSDaten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanBSDatenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanBSDatenResponse
        ''' <summary>
        ''' The InsertEvrovanBSDatenResponse body is empty, so success shows only as a reply without
        ''' a fault.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanBSDatenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanBSDatenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertEvrovanBSDatenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanPersonalRequest
        ''' <summary>
        ''' This is the InsertEvrovanPersonal request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanPersonal", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanPersonalRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanPersonalResponse
        ''' <summary>
        ''' Nothing is read from InsertEvrovanPersonalResponse, because its body class has no
        ''' members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanPersonalResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanPersonalResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertEvrovanPersonalResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanKostenstelleRequest
        ''' <summary>
        ''' This is the InsertEvrovanKostenstelle request element. Unlike InsertKostenstelle, it
        ''' returns no String.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanKostenstelle", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanKostenstelleRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanKostenstelleResponse
        ''' <summary>
        ''' The InsertEvrovanKostenstelleResponse body is an empty contract, so there is no result.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanKostenstelleResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanKostenstelleResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertEvrovanKostenstelleResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanTagesAbweichungRequest
        ''' <summary>
        ''' This is the InsertEvrovanTagesAbweichung request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanTagesAbweichung", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanTagesAbweichungRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanTagesAbweichungResponse
        ''' <summary>
        ''' InsertEvrovanTagesAbweichungResponse carries no data members, so the call yields
        ''' nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanTagesAbweichungResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanTagesAbweichungResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertEvrovanTagesAbweichungResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanWochenAbweichungRequest
        ''' <summary>
        ''' This is the InsertEvrovanWochenAbweichung request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanWochenAbweichung", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanWochenAbweichungRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanWochenAbweichungResponse
        ''' <summary>
        ''' The InsertEvrovanWochenAbweichungResponse body is empty; any error can only arrive as a
        ''' SOAP fault.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanWochenAbweichungResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanWochenAbweichungResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertEvrovanWochenAbweichungResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanZeitenRequest
        ''' <summary>
        ''' This is the InsertEvrovanZeiten request element, which is separate from InsertZeiten and
        ''' returns nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanZeiten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanZeitenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertEvrovanZeitenResponse
        ''' <summary>
        ''' InsertEvrovanZeitenResponseBody declares no members, so no value comes back.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertEvrovanZeitenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As InsertEvrovanZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class InsertEvrovanZeitenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAuftraegeRequest
        ''' <summary>
        ''' This is the GetAuftraege request element. Its reply is an AuftragL array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAuftraege", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAuftraegeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAuftraegeResponse
        ''' <summary>
        ''' The GetAuftraegeResponse element wraps the body holding GetAuftraegeResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAuftraegeResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAuftraegeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAuftraegeResponseBody
        ''' <summary>
        ''' This array arrives as a collection element. An empty list gives a zero-length array,
        ''' while a nil or missing element leaves Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAuftraegeResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.AuftragL()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetZeitenRequest
        ''' <summary>
        ''' This is the GetZeiten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetZeiten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetZeitenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetZeitenResponse
        ''' <summary>
        ''' The GetZeitenResponse element carries a body with one Tag array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetZeitenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetZeitenResponseBody
        ''' <summary>
        ''' This is the Tag array from GetZeiten. Callers must handle both Nothing and zero length.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetZeitenResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.Tag()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetBSDatenRequest
        ''' <summary>
        ''' This is the GetBSDaten request element. Its body holds the Login as its only child.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetBSDaten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetBSDatenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetBSDatenRequestBody
        ''' <summary>
        ''' Login is written as the first child of GetBSDaten. If it is Nothing, the serializer
        ''' writes a nil element instead of leaving it out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetBSDatenResponse
        ''' <summary>
        ''' The GetBSDatenResponse element wraps the body with a BSDaten array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetBSDatenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetBSDatenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetBSDatenResponseBody
        ''' <summary>
        ''' This is the BSDaten array from GetBSDaten. It is Nothing when the reply is nil or
        ''' missing and empty when the list has no items.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetBSDatenResult As BSDaten()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAuftragsArtikelRequest
        ''' <summary>
        ''' This is the GetAuftragsArtikel request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAuftragsArtikel", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAuftragsArtikelRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAuftragsArtikelRequestBody
        ''' <summary>
        ''' This Login is the only argument of GetAuftragsArtikel. A Nothing value is sent as a nil
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAuftragsArtikelResponse
        ''' <summary>
        ''' The GetAuftragsArtikelResponse element carries a body with an ArtikelBestell array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAuftragsArtikelResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAuftragsArtikelResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAuftragsArtikelResponseBody
        ''' <summary>
        ''' This is the ArtikelBestell array returned by GetAuftragsArtikel. It may be Nothing or
        ''' empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAuftragsArtikelResult As ArtikelBestell()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEinstellungenRequest
        ''' <summary>
        ''' This is the GetEinstellungen request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEinstellungen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEinstellungenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetEinstellungenRequestBody
        ''' <summary>
        ''' The Login is serialized first and alone in the GetEinstellungen element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEinstellungenResponse
        ''' <summary>
        ''' The GetEinstellungenResponse element wraps the body holding GetEinstellungenResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEinstellungenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEinstellungenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetEinstellungenResponseBody
        ''' <summary>
        ''' GetEinstellungen returns an array of Einstellungen, not a single record, so callers pick
        ''' entries from it themselves.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetEinstellungenResult As Einstellungen()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetBenutzerRequest
        ''' <summary>
        ''' This is the GetBenutzer request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetBenutzer", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetBenutzerRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetBenutzerRequestBody
        ''' <summary>
        ''' Login is the sole member of the GetBenutzer request body; if it is Nothing, a nil
        ''' element is sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetBenutzerResponse
        ''' <summary>
        ''' The GetBenutzerResponse element carries a body with one Benutzer array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetBenutzerResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetBenutzerResponseBody
        ''' <summary>
        ''' This is the Benutzer array returned by GetBenutzer. It is Nothing on a nil reply and
        ''' zero-length for an empty list.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetBenutzerResult As Benutzer()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetProfilRequest
        ''' <summary>
        ''' This is the GetProfil request element. It is one of the request bodies shown here that
        ''' carry a second argument after Login.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetProfil", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetProfilRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetProfilRequestBody
        ''' <summary>
        ''' Login is written first (Order 0), ahead of id.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        ''' <summary>
        ''' id is serialized second (Order 1). If it is never set it goes out as 0, because Integer
        ''' cannot be Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public id As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetProfilResponse
        ''' <summary>
        ''' The GetProfilResponse element wraps the body with one Profil.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetProfilResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetProfilResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetProfilResponseBody
        ''' <summary>
        ''' This is a single Profil, not an array like GetProfilsResult. It is Nothing when the
        ''' service returns nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetProfilResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.Profil
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetProfilsRequest
        ''' <summary>
        ''' This is the GetProfils request element, the list counterpart of GetProfil.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetProfils", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetProfilsRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetProfilsRequestBody
        ''' <summary>
        ''' GetProfils takes only the Login, with no id, so it asks for no specific profile.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetProfilsResponse
        ''' <summary>
        ''' The GetProfilsResponse element carries a body with one Profil array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetProfilsResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetProfilsResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetProfilsResponseBody
        ''' <summary>
        ''' This is the Profil array from GetProfils. It is Nothing if the element is nil or
        ''' missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetProfilsResult As Profil()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAufgabenRequest
        ''' <summary>
        ''' This is the GetAufgaben request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAufgaben", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAufgabenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAufgabenRequestBody
        ''' <summary>
        ''' Login is the first and only child of the GetAufgaben body; a Nothing value is sent as
        ''' nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAufgabenResponse
        ''' <summary>
        ''' The GetAufgabenResponse element wraps the body holding GetAufgabenResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAufgabenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAufgabenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAufgabenResponseBody
        ''' <summary>
        ''' This is the Aufgabe array returned by GetAufgaben, which is empty or Nothing depending
        ''' on what the reply contains.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAufgabenResult As Aufgabe()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKostenstellenRequest
        ''' <summary>
        ''' This is the GetKostenstellen request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKostenstellen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKostenstellenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKostenstellenRequestBody
        ''' <summary>
        ''' The Login is the only argument sent with GetKostenstellen.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKostenstellenResponse
        ''' <summary>
        ''' The GetKostenstellenResponse element carries a body with a Kostenstelle array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKostenstellenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKostenstellenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKostenstellenResponseBody
        ''' <summary>
        ''' Each Kostenstelle in this array carries Nr, Name and Art. The array is Nothing if the
        ''' reply element is nil or missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetKostenstellenResult As Kostenstelle()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAdressenRequest
        ''' <summary>
        ''' This is the GetAdressen request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAdressen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAdressenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAdressenRequestBody
        ''' <summary>
        ''' Login alone makes up the GetAdressen request body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAdressenResponse
        ''' <summary>
        ''' The GetAdressenResponse element wraps the body with an Adresse array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAdressenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAdressenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAdressenResponseBody
        ''' <summary>
        ''' This is the Adresse array from GetAdressen; GetEvrovanPersonal returns the same element
        ''' type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAdressenResult As Adresse()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetTerminartenRequest
        ''' <summary>
        ''' This is the GetTerminarten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetTerminarten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetTerminartenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetTerminartenRequestBody
        ''' <summary>
        ''' The Login is the only value sent with GetTerminarten; Nothing becomes a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetTerminartenResponse
        ''' <summary>
        ''' The GetTerminartenResponse element carries a body with one Terminart array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetTerminartenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetTerminartenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetTerminartenResponseBody
        ''' <summary>
        ''' This is the Terminart array returned by GetTerminarten. It may be Nothing or
        ''' zero-length.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetTerminartenResult As Terminart()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetIAuftragszeitenRequest
        ''' <summary>
        ''' This is the GetIAuftragszeiten request element. Note the lowercase z, which differs from
        ''' InsertIAuftragsZeiten.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetIAuftragszeiten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetIAuftragszeitenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetIAuftragszeitenRequestBody
        ''' <summary>
        ''' Login is the only member of the GetIAuftragszeiten request body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetIAuftragszeitenResponse
        ''' <summary>
        ''' The GetIAuftragszeitenResponse element wraps the body holding an IAuftragsZeiten array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetIAuftragszeitenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetIAuftragszeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetIAuftragszeitenResponseBody
        ''' <summary>
        ''' This is the IAuftragsZeiten array from GetIAuftragszeiten, Nothing when the reply
        ''' carries nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetIAuftragszeitenResult As IAuftragsZeiten()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetMobileGerateRequest
        ''' <summary>
        ''' This is the GetMobileGerate request element. The spelling of the name must match the
        ''' service exactly.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMobileGerate", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetMobileGerateRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetMobileGerateRequestBody
        ''' <summary>
        ''' The Login is sent as the single child of GetMobileGerate.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetMobileGerateResponse
        ''' <summary>
        ''' The GetMobileGerateResponse element carries a body with a MobilesGe array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMobileGerateResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetMobileGerateResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetMobileGerateResponseBody
        ''' <summary>
        ''' This is the MobilesGe array returned by GetMobileGerate. MobilesGe declares no
        ''' serialized members of its own, so each item is read as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetMobileGerateResult As MobilesGe()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAusloesenRequest
        ''' <summary>
        ''' This is the GetAusloesen request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAusloesen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAusloesenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAusloesenRequestBody
        ''' <summary>
        ''' Login is the only argument of GetAusloesen; Nothing is written as nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAusloesenResponse
        ''' <summary>
        ''' The GetAusloesenResponse element wraps the body with an Ausloese array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAusloesenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAusloesenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAusloesenResponseBody
        ''' <summary>
        ''' This is the Ausloese array from GetAusloesen, which may come back Nothing or empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAusloesenResult As Ausloese()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetFahrtkostenRequest
        ''' <summary>
        ''' This is the GetFahrtkosten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetFahrtkosten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetFahrtkostenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetFahrtkostenRequestBody
        ''' <summary>
        ''' The GetFahrtkosten request body holds nothing but the Login.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetFahrtkostenResponse
        ''' <summary>
        ''' The GetFahrtkostenResponse element carries a body with a Fahrtkosten array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetFahrtkostenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetFahrtkostenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetFahrtkostenResponseBody
        ''' <summary>
        ''' This is the Fahrtkosten array returned by GetFahrtkosten. It is Nothing on a nil reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetFahrtkostenResult As Fahrtkosten()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetMaschienenRequest
        ''' <summary>
        ''' This is the GetMaschienen request element; the spelling differs from InsertMaschine and
        ''' must stay as it is.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMaschienen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetMaschienenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetMaschienenRequestBody
        ''' <summary>
        ''' Login is the first and only member of the GetMaschienen request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetMaschienenResponse
        ''' <summary>
        ''' The GetMaschienenResponse element wraps the body holding GetMaschienenResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMaschienenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetMaschienenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetMaschienenResponseBody
        ''' <summary>
        ''' This is the Maschine array from GetMaschienen, either empty or Nothing when no list is
        ''' delivered.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetMaschienenResult As Maschine()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKFZRequest
        ''' <summary>
        ''' This is the GetKFZ request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKFZ", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKFZRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKFZRequestBody
        ''' <summary>
        ''' The Login is the only value GetKFZ sends; a Nothing value is sent as nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKFZResponse
        ''' <summary>
        ''' The GetKFZResponse element carries a body with a KFZ array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKFZResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKFZResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKFZResponseBody
        ''' <summary>
        ''' This is the KFZ array returned by GetKFZ. Callers should expect Nothing as well as an
        ''' empty array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetKFZResult As KFZ()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetTextbausteineRequest
        ''' <summary>
        ''' This is the GetTextbausteine request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetTextbausteine", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetTextbausteineRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetTextbausteineRequestBody
        ''' <summary>
        ''' Login alone makes up the GetTextbausteine request body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetTextbausteineResponse
        ''' <summary>
        ''' The GetTextbausteineResponse element wraps the body with a Textbaustein array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetTextbausteineResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetTextbausteineResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetTextbausteineResponseBody
        ''' <summary>
        ''' This is the Textbaustein array from GetTextbausteine. Textbaustein declares no
        ''' serialized members, so the items carry no fields.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetTextbausteineResult As Textbaustein()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetZulagenRequest
        ''' <summary>
        ''' This is the GetZulagen request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetZulagen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetZulagenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetZulagenRequestBody
        ''' <summary>
        ''' The Login is the only member sent with GetZulagen.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetZulagenResponse
        ''' <summary>
        ''' The GetZulagenResponse element carries a body with a Zulage array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetZulagenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetZulagenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetZulagenResponseBody
        ''' <summary>
        ''' This is the Zulage array returned by GetZulagen. It may be Nothing or zero-length.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetZulagenResult As Zulage()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAnfahrtenRequest
        ''' <summary>
        ''' This is the GetAnfahrten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAnfahrten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAnfahrtenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAnfahrtenRequestBody
        ''' <summary>
        ''' Login is the single child of the GetAnfahrten request body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAnfahrtenResponse
        ''' <summary>
        ''' The GetAnfahrtenResponse element wraps the body holding GetAnfahrtenResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAnfahrtenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAnfahrtenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAnfahrtenResponseBody
        ''' <summary>
        ''' This is the Anfahrt array from GetAnfahrten, Nothing when the reply element is nil or
        ''' missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAnfahrtenResult As Anfahrt()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetMessprotokolleRequest
        ''' <summary>
        ''' This is the GetMessprotokolle request element; the spelling differs from
        ''' InsertMessprotokol and must match the service.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessprotokolle", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetMessprotokolleRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetMessprotokolleRequestBody
        ''' <summary>
        ''' The Login is the only argument of GetMessprotokolle.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetMessprotokolleResponse
        ''' <summary>
        ''' The GetMessprotokolleResponse element carries a body with a Messprotokoll array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessprotokolleResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetMessprotokolleResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetMessprotokolleResponseBody
        ''' <summary>
        ''' This is the Messprotokoll array returned by GetMessprotokolle. It may be Nothing or
        ''' empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetMessprotokolleResult As Messprotokoll()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetMesswerteRequest
        ''' <summary>
        ''' This is the GetMesswerte request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMesswerte", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetMesswerteRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetMesswerteRequestBody
        ''' <summary>
        ''' Login alone forms the GetMesswerte request body; Nothing is sent as nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetMesswerteResponse
        ''' <summary>
        ''' The GetMesswerteResponse element wraps the body with a Messwerte array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMesswerteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetMesswerteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetMesswerteResponseBody
        ''' <summary>
        ''' This is the Messwerte array from GetMesswerte. Callers should check for Nothing before
        ''' iterating.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetMesswerteResult As Messwerte()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetChecklistenVorlagenRequest
        ''' <summary>
        ''' This is the GetChecklistenVorlagen request element. It is separate from GetChecklisten
        ''' and GetVorlagen.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetChecklistenVorlagen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetChecklistenVorlagenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetChecklistenVorlagenRequestBody
        ''' <summary>
        ''' The Login is the only member of the GetChecklistenVorlagen request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetChecklistenVorlagenResponse
        ''' <summary>
        ''' The GetChecklistenVorlagenResponse element carries a body with a Checklisten array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetChecklistenVorlagenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetChecklistenVorlagenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetChecklistenVorlagenResponseBody
        ''' <summary>
        ''' The element type here is Checklisten, not the Checkliste that GetChecklisten returns, so
        ''' the two results do not share a type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetChecklistenVorlagenResult As Checklisten()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetChecklistenRequest
        ''' <summary>
        ''' This is the GetChecklisten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetChecklisten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetChecklistenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetChecklistenRequestBody
        ''' <summary>
        ''' Login is the single argument sent with GetChecklisten.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetChecklistenResponse
        ''' <summary>
        ''' The GetChecklistenResponse element wraps the body holding GetChecklistenResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetChecklistenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetChecklistenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetChecklistenResponseBody
        ''' <summary>
        ''' This is the Checkliste array from GetChecklisten, which is Nothing on a nil reply and
        ''' zero-length for an empty list.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetChecklistenResult As Checkliste()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAdressgruppenRequest
        ''' <summary>
        ''' This is the GetAdressgruppen request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAdressgruppen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAdressgruppenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAdressgruppenRequestBody
        ''' <summary>
        ''' The Login is the only value in the GetAdressgruppen request body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAdressgruppenResponse
        ''' <summary>
        ''' The GetAdressgruppenResponse element carries a body with an Adressgruppen array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAdressgruppenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAdressgruppenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAdressgruppenResponseBody
        ''' <summary>
        ''' This is the Adressgruppen array returned by GetAdressgruppen. It may be Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAdressgruppenResult As Adressgruppen()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKontakteRequest
        ''' <summary>
        ''' This is the GetKontakte request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKontakte", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKontakteRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKontakteRequestBody
        ''' <summary>
        ''' Login is the first and only child of the GetKontakte request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKontakteResponse
        ''' <summary>
        ''' The GetKontakteResponse element wraps the body with a Kontakt array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKontakteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKontakteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKontakteResponseBody
        ''' <summary>
        ''' This is the Kontakt array from GetKontakte, empty or Nothing when there is nothing to
        ''' read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetKontakteResult As Kontakt()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetHaendlerRequest
        ''' <summary>
        ''' This is the GetHaendler request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetHaendler", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetHaendlerRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetHaendlerRequestBody
        ''' <summary>
        ''' The GetHaendler request body carries only the Login; a Nothing value becomes nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetHaendlerResponse
        ''' <summary>
        ''' The GetHaendlerResponse element carries a body with a Haendler array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetHaendlerResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetHaendlerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetHaendlerResponseBody
        ''' <summary>
        ''' This is the Haendler array returned by GetHaendler. Callers must expect Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetHaendlerResult As Haendler()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetArtikelRequest
        ''' <summary>
        ''' This is the GetArtikel request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetArtikel", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetArtikelRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetArtikelRequestBody
        ''' <summary>
        ''' Login is the only argument of GetArtikel.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetArtikelResponse
        ''' <summary>
        ''' The GetArtikelResponse element wraps the body holding GetArtikelResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetArtikelResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetArtikelResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetArtikelResponseBody
        ''' <summary>
        ''' This is the Artikel array from GetArtikel. It is a different element type from the
        ''' ArtikelBestell array of GetAuftragsArtikel.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetArtikelResult As Artikel()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetProjekteRequest
        ''' <summary>
        ''' This is the GetProjekte request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetProjekte", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetProjekteRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetProjekteRequestBody
        ''' <summary>
        ''' The Login is the sole member of the GetProjekte request body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetProjekteResponse
        ''' <summary>
        ''' The GetProjekteResponse element carries a body with a Projekt array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetProjekteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetProjekteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetProjekteResponseBody
        ''' <summary>
        ''' This is the Projekt array returned by GetProjekte. It may be Nothing or zero-length.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetProjekteResult As Projekt()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetMobGeWSRequest
        ''' <summary>
        ''' This is the GetMobGeWS request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMobGeWS", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetMobGeWSRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetMobGeWSRequestBody
        ''' <summary>
        ''' Login alone makes up the GetMobGeWS request; Nothing is sent as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetMobGeWSResponse
        ''' <summary>
        ''' The GetMobGeWSResponse element wraps the body with an MGWS array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMobGeWSResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetMobGeWSResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetMobGeWSResponseBody
        ''' <summary>
        ''' This is the MGWS array from GetMobGeWS. MGWS declares no serialized members, so the
        ''' items hold no data fields.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetMobGeWSResult As MGWS()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetVorlagenRequest
        ''' <summary>
        ''' This is the GetVorlagen request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetVorlagen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetVorlagenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetVorlagenRequestBody
        ''' <summary>
        ''' The Login is the only argument sent with GetVorlagen.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetVorlagenResponse
        ''' <summary>
        ''' The GetVorlagenResponse element carries a body with a Vorlage array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetVorlagenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetVorlagenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetVorlagenResponseBody
        ''' <summary>
        ''' This is the Vorlage array returned by GetVorlagen, Nothing if the reply element is nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetVorlagenResult As Vorlage()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetPersonalImportRequest
        ''' <summary>
        ''' This is the GetPersonalImport request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetPersonalImport", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetPersonalImportRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetPersonalImportRequestBody
        ''' <summary>
        ''' Login is the single child of the GetPersonalImport request body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetPersonalImportResponse
        ''' <summary>
        ''' The GetPersonalImportResponse element wraps the body holding GetPersonalImportResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetPersonalImportResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetPersonalImportResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetPersonalImportResponseBody
        ''' <summary>
        ''' This is the PersI array from GetPersonalImport. It may be empty or Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetPersonalImportResult As PersI()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAZGrunddatenRequest
        ''' <summary>
        ''' This is the GetAZGrunddaten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAZGrunddaten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAZGrunddatenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAZGrunddatenRequestBody
        ''' <summary>
        ''' The Login is the only value GetAZGrunddaten sends.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAZGrunddatenResponse
        ''' <summary>
        ''' The GetAZGrunddatenResponse element carries a body with an Arbeitszeitmodell array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAZGrunddatenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAZGrunddatenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAZGrunddatenResponseBody
        ''' <summary>
        ''' Each Arbeitszeitmodell in this array carries AZMNr and Bezeichnung; GetEvrovanAZM
        ''' returns the same element type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAZGrunddatenResult As Arbeitszeitmodell()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAZTageRequest
        ''' <summary>
        ''' This is the GetAZTage request element. GetAZTageBenutzer is the variant that also sends
        ''' azmNr.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAZTage", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAZTageRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAZTageRequestBody
        ''' <summary>
        ''' Login is the only member of the GetAZTage request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAZTageResponse
        ''' <summary>
        ''' The GetAZTageResponse element wraps the body with a Day array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAZTageResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAZTageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAZTageResponseBody
        ''' <summary>
        ''' This is the Day array from GetAZTage, which is Nothing when the reply carries nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAZTageResult As Day()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAZUStdRequest
        ''' <summary>
        ''' This is the GetAZUStd request element. It returns an array, while GetAZUStdBenutzer
        ''' returns a single UeberStunden.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAZUStd", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAZUStdRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAZUStdRequestBody
        ''' <summary>
        ''' The GetAZUStd request body carries just the Login.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAZUStdResponse
        ''' <summary>
        ''' The GetAZUStdResponse element carries a body with an UeberStunden array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAZUStdResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAZUStdResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAZUStdResponseBody
        ''' <summary>
        ''' This is the UeberStunden array from GetAZUStd. Check it for Nothing before use.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAZUStdResult As UeberStunden()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetFeiertageRequest
        ''' <summary>
        ''' This is the GetFeiertage request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetFeiertage", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetFeiertageRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetFeiertageRequestBody
        ''' <summary>
        ''' Login is the sole argument of GetFeiertage; a Nothing value is written as nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetFeiertageResponse
        ''' <summary>
        ''' The GetFeiertageResponse element wraps the body holding GetFeiertageResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetFeiertageResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetFeiertageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetFeiertageResponseBody
        ''' <summary>
        ''' This is the Feiertag array returned by GetFeiertage. It may be Nothing or zero-length.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetFeiertageResult As Feiertag()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKundenRequest
        ''' <summary>
        ''' This is the GetKunden request element; its body carries Login and a Boolean.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKunden", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKundenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKundenRequestBody
        ''' <summary>
        ''' Login is serialized first (Order 0), before isFirst.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        ''' <summary>
        ''' isFirst is written second (Order 1). If it is never set it is sent as False, since
        ''' Boolean cannot be Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public isFirst As Boolean
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKundenResponse
        ''' <summary>
        ''' The GetKundenResponse element carries a body with a Kunde array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKundenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKundenResponseBody
        ''' <summary>
        ''' This is the Kunde array from GetKunden, Nothing when the reply element is nil or
        ''' missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetKundenResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kunde()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetImportZeitenRequest
        ''' <summary>
        ''' This is the GetImportZeiten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetImportZeiten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetImportZeitenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetImportZeitenRequestBody
        ''' <summary>
        ''' The Login is the only member of the GetImportZeiten request body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetImportZeitenResponse
        ''' <summary>
        ''' The GetImportZeitenResponse element wraps the body with a ZeitI array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetImportZeitenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetImportZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetImportZeitenResponseBody
        ''' <summary>
        ''' This is the ZeitI array returned by GetImportZeiten. It may be Nothing or empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetImportZeitenResult As ZeitI()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetImportKostenstellenRequest
        ''' <summary>
        ''' This is the GetImportKostenstellen request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetImportKostenstellen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetImportKostenstellenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetImportKostenstellenRequestBody
        ''' <summary>
        ''' Login alone makes up the GetImportKostenstellen request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetImportKostenstellenResponse
        ''' <summary>
        ''' The GetImportKostenstellenResponse element carries a body with a KoStI array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetImportKostenstellenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetImportKostenstellenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetImportKostenstellenResponseBody
        ''' <summary>
        ''' This is the KoStI array from GetImportKostenstellen; it is a different element type from
        ''' the Kostenstelle of GetKostenstellen.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetImportKostenstellenResult As KoStI()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetImportAZModellRequest
        ''' <summary>
        ''' This is the GetImportAZModell request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetImportAZModell", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetImportAZModellRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetImportAZModellRequestBody
        ''' <summary>
        ''' The Login is the single argument of GetImportAZModell.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetImportAZModellResponse
        ''' <summary>
        ''' The GetImportAZModellResponse element wraps the body holding GetImportAZModellResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetImportAZModellResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetImportAZModellResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetImportAZModellResponseBody
        ''' <summary>
        ''' This is the AZMI array returned by GetImportAZModell, Nothing on a nil reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetImportAZModellResult As AZMI()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetExportZeitIDRequest
        ''' <summary>
        ''' This is the GetExportZeitID request element. Its reply is one Long, not an array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetExportZeitID", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetExportZeitIDRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetExportZeitIDRequestBody
        ''' <summary>
        ''' Login is the only member sent with GetExportZeitID.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetExportZeitIDResponse
        ''' <summary>
        ''' The GetExportZeitIDResponse element carries a body with one Long.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetExportZeitIDResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetExportZeitIDResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetExportZeitIDResponseBody
        ''' <summary>
        ''' This is a 64-bit Long rather than the Integer used by the insert results. It is 0 if the
        ''' element is missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetExportZeitIDResult As Long
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetMonateRequest
        ''' <summary>
        ''' This is the GetMonate request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMonate", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetMonateRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetMonateRequestBody
        ''' <summary>
        ''' The Login is the only child of the GetMonate request body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetMonateResponse
        ''' <summary>
        ''' The GetMonateResponse element wraps the body with a Monat array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMonateResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetMonateResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetMonateResponseBody
        ''' <summary>
        ''' This is the Monat array from GetMonate. It may be Nothing or zero-length.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetMonateResult As Monat()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKundenIDNameRequest
        ''' <summary>
        ''' This is the GetKundenIDName request element; it sends a String after the Login.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenIDName", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKundenIDNameRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKundenIDNameRequestBody
        ''' <summary>
        ''' Login goes first (Order 0), ahead of name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        ''' <summary>
        ''' name is serialized second. A Nothing string is sent as a nil element, not an empty one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public name As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKundenIDNameResponse
        ''' <summary>
        ''' The GetKundenIDNameResponse element carries a body with one Long.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenIDNameResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKundenIDNameResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKundenIDNameResponseBody
        ''' <summary>
        ''' This is the Long answer of GetKundenIDName. A missing element leaves 0, which cannot be
        ''' told apart from an actual 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetKundenIDNameResult As Long
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKundenIDIDRequest
        ''' <summary>
        ''' This is the GetKundenIDID request element; it sends an Integer after the Login.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenIDID", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKundenIDIDRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKundenIDIDRequestBody
        ''' <summary>
        ''' Login is written first, before kID.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        ''' <summary>
        ''' kID is serialized second (Order 1). If it is never set it goes out as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public kID As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKundenIDIDResponse
        ''' <summary>
        ''' The GetKundenIDIDResponse element wraps the body holding GetKundenIDIDResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenIDIDResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKundenIDIDResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKundenIDIDResponseBody
        ''' <summary>
        ''' This is the Long result of GetKundenIDID: an Integer goes in and a Long comes out. It is
        ''' 0 when the reply omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetKundenIDIDResult As Long
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKundenIDRequest
        ''' <summary>
        ''' This is the GetKundenID request element. Unlike GetKundenIDName and GetKundenIDID, it
        ''' takes no second argument.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenID", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKundenIDRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKundenIDRequestBody
        ''' <summary>
        ''' Login is the only argument of GetKundenID.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKundenIDResponse
        ''' <summary>
        ''' The GetKundenIDResponse element carries a body with one Long.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenIDResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetKundenIDResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetKundenIDResponseBody
        ''' <summary>
        ''' This is the Long returned by GetKundenID, with 0 as the default when missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetKundenIDResult As Long
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAZBenutzerRequest
        ''' <summary>
        ''' This is the GetAZBenutzer request element; its body carries Login and azmNr.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAZBenutzer", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAZBenutzerRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAZBenutzerRequestBody
        ''' <summary>
        ''' Login is serialized first (Order 0).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        ''' <summary>
        ''' azmNr follows at Order 1. If it is left unset, 0 is sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public azmNr As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAZBenutzerResponse
        ''' <summary>
        ''' The GetAZBenutzerResponse element wraps the body with a single Arbeitszeitmodell.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAZBenutzerResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAZBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAZBenutzerResponseBody
        ''' <summary>
        ''' This is one Arbeitszeitmodell, not an array like GetAZGrunddatenResult. It stays Nothing
        ''' if the service returns nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAZBenutzerResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.Arbeitszeitmodell
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAZTageBenutzerRequest
        ''' <summary>
        ''' This is the GetAZTageBenutzer request element, the azmNr-taking variant of GetAZTage.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAZTageBenutzer", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAZTageBenutzerRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAZTageBenutzerRequestBody
        ''' <summary>
        ''' Login comes first in the GetAZTageBenutzer body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        ''' <summary>
        ''' azmNr is written second. An unset value is sent as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public azmNr As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAZTageBenutzerResponse
        ''' <summary>
        ''' The GetAZTageBenutzerResponse element carries a body with a Day array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAZTageBenutzerResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAZTageBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAZTageBenutzerResponseBody
        ''' <summary>
        ''' This Day array has the same element type as GetAZTageResult. It may be Nothing or
        ''' zero-length.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAZTageBenutzerResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.Day()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAZUStdBenutzerRequest
        ''' <summary>
        ''' This is the GetAZUStdBenutzer request element, the azmNr-taking variant of GetAZUStd.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAZUStdBenutzer", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAZUStdBenutzerRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAZUStdBenutzerRequestBody
        ''' <summary>
        ''' Login is serialized at Order 0, ahead of azmNr.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        ''' <summary>
        ''' azmNr is the second child of the body; it is 0 if never assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public azmNr As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAZUStdBenutzerResponse
        ''' <summary>
        ''' The GetAZUStdBenutzerResponse element wraps the body with a single UeberStunden.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAZUStdBenutzerResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetAZUStdBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetAZUStdBenutzerResponseBody
        ''' <summary>
        ''' This is one UeberStunden, unlike the array of GetAZUStd. It is Nothing on a nil reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAZUStdBenutzerResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.UeberStunden
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanExportZeitenRequest
        ''' <summary>
        ''' This is the GetEvrovanExportZeiten request element; its body carries only the Login.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanExportZeiten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanExportZeitenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetEvrovanExportZeitenRequestBody
        ''' <summary>
        ''' The Login is the only member of the GetEvrovanExportZeiten request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanExportZeitenResponse
        ''' <summary>
        ''' The GetEvrovanExportZeitenResponse element carries a body with a ZeitE array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanExportZeitenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanExportZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetEvrovanExportZeitenResponseBody
        ''' <summary>
        ''' This is the ZeitE array returned by GetEvrovanExportZeiten. It may be Nothing or empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetEvrovanExportZeitenResult As ZeitE()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanPersonalRequest
        ''' <summary>
        ''' This is the GetEvrovanPersonal request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanPersonal", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanPersonalRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanPersonalResponse
        ''' <summary>
        ''' The GetEvrovanPersonalResponse element wraps the body holding GetEvrovanPersonalResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanPersonalResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanPersonalResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetEvrovanPersonalResponseBody
        ''' <summary>
        ''' This result uses the same Adresse element type as GetAdressenResult and is Nothing when
        ''' the reply is nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetEvrovanPersonalResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.Adresse()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanAZMRequest
        ''' <summary>
        ''' This is the GetEvrovanAZM request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanAZM", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanAZMRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanAZMResponse
        ''' <summary>
        ''' The GetEvrovanAZMResponse element carries a body with an Arbeitszeitmodell array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanAZMResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanAZMResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetEvrovanAZMResponseBody
        ''' <summary>
        ''' This has the same element type as GetAZGrunddatenResult: each item carries AZMNr and
        ''' Bezeichnung. It may be Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetEvrovanAZMResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.Arbeitszeitmodell()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanKostenstelleRequest
        ''' <summary>
        ''' This is the GetEvrovanKostenstelle request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanKostenstelle", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanKostenstelleRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanKostenstelleResponse
        ''' <summary>
        ''' The GetEvrovanKostenstelleResponse element wraps a body with a Kostenstelle array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanKostenstelleResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanKostenstelleResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetEvrovanKostenstelleResponseBody
        ''' <summary>
        ''' Each item carries Nr, Name and Art, exactly as in GetKostenstellenResult. The array is
        ''' Nothing on a nil reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetEvrovanKostenstelleResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kostenstelle()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanBaustDatenRequest
        ''' <summary>
        ''' This is the GetEvrovanBaustDaten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanBaustDaten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanBaustDatenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanBaustDatenResponse
        ''' <summary>
        ''' The GetEvrovanBaustDatenResponse element carries a body with a BSDaten array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanBaustDatenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanBaustDatenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetEvrovanBaustDatenResponseBody
        ''' <summary>
        ''' This shares the BSDaten element type with GetBSDatenResult. Check it for Nothing before
        ''' use.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetEvrovanBaustDatenResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.BSDaten()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanWochenIntRequest
        ''' <summary>
        ''' This is the GetEvrovanWochenInt request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanWochenInt", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanWochenIntRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanWochenIntResponse
        ''' <summary>
        ''' The GetEvrovanWochenIntResponse element wraps the body holding
        ''' GetEvrovanWochenIntResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanWochenIntResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanWochenIntResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetEvrovanWochenIntResponseBody
        ''' <summary>
        ''' This is the WochenAbweichung array from GetEvrovanWochenInt, which may be empty or
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetEvrovanWochenIntResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.WochenAbweichung()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanTagesAbwRequest
        ''' <summary>
        ''' This is the GetEvrovanTagesAbw request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanTagesAbw", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanTagesAbwRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEvrovanTagesAbwResponse
        ''' <summary>
        ''' The GetEvrovanTagesAbwResponse element carries a body with a TagesAbweichung array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEvrovanTagesAbwResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As GetEvrovanTagesAbwResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class GetEvrovanTagesAbwResponseBody
        ''' <summary>
        ''' This is the TagesAbweichung array returned by GetEvrovanTagesAbw, Nothing when the reply
        ''' element is nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetEvrovanTagesAbwResult As Quatero.Zeiterfassung.Velbefen.VelbefenService.TagesAbweichung()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAuftragRequest
        ''' <summary>
        ''' This is the DeleteAuftrag request element. Every delete reply in this file has an empty
        ''' body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAuftrag", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAuftragRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAuftragResponse
        ''' <summary>
        ''' DeleteAuftragResponseBody declares nothing, so a delete ends without a result and errors
        ''' show up only as faults.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAuftragResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAuftragResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteAuftragResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteBSDatenRequest
        ''' <summary>
        ''' This is the DeleteBSDaten request element; its body carries only the Login.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteBSDaten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteBSDatenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteBSDatenRequestBody
        ''' <summary>
        ''' The Login is the only argument of DeleteBSDaten; a Nothing value is sent as a nil
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public data As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteBSDatenResponse
        ''' <summary>
        ''' The DeleteBSDatenResponse element wraps an empty body, so no value comes back.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteBSDatenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteBSDatenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteBSDatenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteABestellRequest
        ''' <summary>
        ''' This is the DeleteABestell request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteABestell", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteABestellRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteABestellResponse
        ''' <summary>
        ''' DeleteABestellResponse has no data members to read.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteABestellResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteABestellResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteABestellResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteZeitRequest
        ''' <summary>
        ''' This is the DeleteZeit request element for one entry; DeleteZeiten is the plural call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteZeit", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteZeitRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteZeitResponse
        ''' <summary>
        ''' The DeleteZeitResponse body is empty, so the call yields nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteZeitResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteZeitResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteZeitResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteZeitenRequest
        ''' <summary>
        ''' This is the DeleteZeiten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteZeiten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteZeitenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteZeitenResponse
        ''' <summary>
        ''' DeleteZeitenResponseBody has no members, so success shows only as a reply without a
        ''' fault.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteZeitenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteZeitenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteMonateRequest
        ''' <summary>
        ''' This is the DeleteMonate request element; DeleteMonat is the single-entry form.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteMonate", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteMonateRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteMonateResponse
        ''' <summary>
        ''' The DeleteMonateResponse body is empty and returns nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteMonateResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteMonateResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteMonateResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteBenutzerRequest
        ''' <summary>
        ''' This is the DeleteBenutzer request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteBenutzer", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteBenutzerRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteBenutzerResponse
        ''' <summary>
        ''' DeleteBenutzerResponse carries no data, so the call gives no result.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteBenutzerResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteBenutzerResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAdresseRequest
        ''' <summary>
        ''' This is the DeleteAdresse request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAdresse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAdresseRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAdresseResponse
        ''' <summary>
        ''' The DeleteAdresseResponse body declares nothing to deserialize.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAdresseResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAdresseResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteAdresseResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteArtikelRequest
        ''' <summary>
        ''' This is the DeleteArtikel request element; DeleteOneArtikel is a separate operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteArtikel", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteArtikelRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteArtikelResponse
        ''' <summary>
        ''' DeleteArtikelResponseBody is empty, so no result is delivered.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteArtikelResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteArtikelResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteArtikelResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteMonatRequest
        ''' <summary>
        ''' This is the DeleteMonat request element for a single month record.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteMonat", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteMonatRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteMonatResponse
        ''' <summary>
        ''' The DeleteMonatResponse body has no members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteMonatResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteMonatResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteMonatResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeletePersIRequest
        ''' <summary>
        ''' This is the DeletePersI request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeletePersI", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeletePersIRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeletePersIResponse
        ''' <summary>
        ''' DeletePersIResponse gives back no value, because its body is an empty contract.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeletePersIResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeletePersIResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeletePersIResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAZMDayRequest
        ''' <summary>
        ''' This is the DeleteAZMDay request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAZMDay", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAZMDayRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAZMDayResponse
        ''' <summary>
        ''' The DeleteAZMDayResponse body is empty, so errors can only arrive as SOAP faults.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAZMDayResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAZMDayResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteAZMDayResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAZMUSTdRequest
        ''' <summary>
        ''' This is the DeleteAZMUSTd request element. The mixed-case name must match the service
        ''' exactly.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAZMUSTd", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAZMUSTdRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAZMUSTdResponse
        ''' <summary>
        ''' DeleteAZMUSTdResponseBody declares no members and yields nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAZMUSTdResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAZMUSTdResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteAZMUSTdResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAZMRequest
        ''' <summary>
        ''' This is the DeleteAZM request element, which is separate from DeleteAZMDay and
        ''' DeleteAZMUSTd.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAZM", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAZMRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAZMResponse
        ''' <summary>
        ''' The DeleteAZMResponse body is empty, so no data is returned.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAZMResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAZMResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteAZMResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKostenstelleRequest
        ''' <summary>
        ''' This is the DeleteKostenstelle request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKostenstelle", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteKostenstelleRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKostenstelleResponse
        ''' <summary>
        ''' DeleteKostenstelleResponse carries nothing to read.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKostenstelleResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteKostenstelleResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteKostenstelleResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAusloeseRequest
        ''' <summary>
        ''' This is the DeleteAusloese request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAusloese", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAusloeseRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAusloeseResponse
        ''' <summary>
        ''' The DeleteAusloeseResponse body is an empty contract.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAusloeseResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAusloeseResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteAusloeseResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteFahrtkostenRequest
        ''' <summary>
        ''' This is the DeleteFahrtkosten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteFahrtkosten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteFahrtkostenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteFahrtkostenResponse
        ''' <summary>
        ''' DeleteFahrtkostenResponseBody has no members, so the call returns no value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteFahrtkostenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteFahrtkostenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteFahrtkostenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteMaschineRequest
        ''' <summary>
        ''' This is the DeleteMaschine request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteMaschine", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteMaschineRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteMaschineResponse
        ''' <summary>
        ''' The DeleteMaschineResponse body is empty.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteMaschineResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteMaschineResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteMaschineResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteTerminartRequest
        ''' <summary>
        ''' This is the DeleteTerminart request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteTerminart", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteTerminartRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteTerminartResponse
        ''' <summary>
        ''' DeleteTerminartResponse yields no result.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteTerminartResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteTerminartResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteTerminartResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAnfahrtRequest
        ''' <summary>
        ''' This is the DeleteAnfahrt request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAnfahrt", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAnfahrtRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAnfahrtResponse
        ''' <summary>
        ''' The DeleteAnfahrtResponse body declares nothing, so nothing is read.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAnfahrtResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAnfahrtResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteAnfahrtResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKFZRequest
        ''' <summary>
        ''' This is the DeleteKFZ request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKFZ", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteKFZRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKFZResponse
        ''' <summary>
        ''' DeleteKFZResponseBody is empty, so success is signalled only by the absence of a fault.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKFZResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteKFZResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteKFZResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteADGruppeRequest
        ''' <summary>
        ''' This is the DeleteADGruppe request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteADGruppe", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteADGruppeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteADGruppeResponse
        ''' <summary>
        ''' The DeleteADGruppeResponse body has no data members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteADGruppeResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteADGruppeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteADGruppeResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteProfilRequest
        ''' <summary>
        ''' This is the DeleteProfil request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteProfil", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteProfilRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteProfilResponse
        ''' <summary>
        ''' DeleteProfilResponse gives no value back.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteProfilResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteProfilResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteProfilResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteTextbausteineRequest
        ''' <summary>
        ''' This is the DeleteTextbausteine request element for the plural form; DeleteTextbaustein
        ''' is the single one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteTextbausteine", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteTextbausteineRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteTextbausteineResponse
        ''' <summary>
        ''' The DeleteTextbausteineResponse body is empty.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteTextbausteineResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteTextbausteineResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteTextbausteineResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteTextbausteinRequest
        ''' <summary>
        ''' This is the DeleteTextbaustein request element, told apart from DeleteTextbausteine only
        ''' by its element name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteTextbaustein", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteTextbausteinRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteTextbausteinResponse
        ''' <summary>
        ''' DeleteTextbausteinResponseBody declares no members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteTextbausteinResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteTextbausteinResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteTextbausteinResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteMobileGeraeteRequest
        ''' <summary>
        ''' This is the DeleteMobileGeraete request element, which is separate from
        ''' DeleteWebServiceMobileGeraete.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteMobileGeraete", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteMobileGeraeteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteMobileGeraeteResponse
        ''' <summary>
        ''' The DeleteMobileGeraeteResponse body is empty and returns nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteMobileGeraeteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteMobileGeraeteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteMobileGeraeteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteWebServiceMobileGeraeteRequest
        ''' <summary>
        ''' This is the DeleteWebServiceMobileGeraete request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteWebServiceMobileGeraete", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteWebServiceMobileGeraeteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteWebServiceMobileGeraeteResponse
        ''' <summary>
        ''' DeleteWebServiceMobileGeraeteResponse has no result member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteWebServiceMobileGeraeteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteWebServiceMobileGeraeteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteWebServiceMobileGeraeteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteImportZeitenRequest
        ''' <summary>
        ''' This is the DeleteImportZeiten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteImportZeiten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteImportZeitenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteImportZeitenResponse
        ''' <summary>
        ''' The DeleteImportZeitenResponse body is an empty contract.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteImportZeitenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteImportZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteImportZeitenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteImportKostenstellenRequest
        ''' <summary>
        ''' This is the DeleteImportKostenstellen request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteImportKostenstellen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteImportKostenstellenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteImportKostenstellenResponse
        ''' <summary>
        ''' DeleteImportKostenstellenResponseBody declares nothing to read.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteImportKostenstellenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteImportKostenstellenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteImportKostenstellenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteImportAZModellRequest
        ''' <summary>
        ''' This is the DeleteImportAZModell request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteImportAZModell", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteImportAZModellRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteImportAZModellResponse
        ''' <summary>
        ''' The DeleteImportAZModellResponse body is empty, so the call yields no value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteImportAZModellResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteImportAZModellResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteImportAZModellResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteHaendlerRequest
        ''' <summary>
        ''' This is the DeleteHaendler request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteHaendler", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteHaendlerRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteHaendlerResponse
        ''' <summary>
        ''' DeleteHaendlerResponse carries no data members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteHaendlerResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteHaendlerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteHaendlerResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteMessprotokolRequest
        ''' <summary>
        ''' This is the DeleteMessprotokol request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteMessprotokol", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteMessprotokolRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteMessprotokolResponse
        ''' <summary>
        ''' The DeleteMessprotokolResponse body has no members, so errors surface only as faults.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteMessprotokolResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteMessprotokolResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteMessprotokolResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteChecklistenRequest
        ''' <summary>
        ''' This is the DeleteChecklisten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteChecklisten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteChecklistenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteChecklistenResponse
        ''' <summary>
        ''' DeleteChecklistenResponseBody is empty.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteChecklistenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteChecklistenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteChecklistenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteVorlageRequest
        ''' <summary>
        ''' This is the DeleteVorlage request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteVorlage", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteVorlageRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteVorlageResponse
        ''' <summary>
        ''' The DeleteVorlageResponse body returns nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteVorlageResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteVorlageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteVorlageResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKontaktRequest
        ''' <summary>
        ''' This is the DeleteKontakt request element for one entry; DeleteKontakte is the plural
        ''' call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKontakt", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteKontaktRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKontaktResponse
        ''' <summary>
        ''' DeleteKontaktResponse has an empty body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKontaktResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteKontaktResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteKontaktResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKundeRequest
        ''' <summary>
        ''' This is the DeleteKunde request element; DeleteKunden is a separate plural operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKunde", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteKundeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKundeResponse
        ''' <summary>
        ''' The DeleteKundeResponse body declares no members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKundeResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteKundeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteKundeResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteProjektRequest
        ''' <summary>
        ''' This is the DeleteProjekt request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteProjekt", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteProjektRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteProjektResponse
        ''' <summary>
        ''' DeleteProjektResponseBody is empty, so no result is available.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteProjektResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteProjektResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteProjektResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAufgabenRequest
        ''' <summary>
        ''' This is the DeleteAufgaben request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAufgaben", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAufgabenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAufgabenResponse
        ''' <summary>
        ''' The DeleteAufgabenResponse body carries nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAufgabenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteAufgabenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteAufgabenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKundenRequest
        ''' <summary>
        ''' This is the DeleteKunden request element for the plural delete.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKunden", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteKundenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKundenResponse
        ''' <summary>
        ''' DeleteKundenResponse gives no value back.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKundenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteKundenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteKundenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKontakteRequest
        ''' <summary>
        ''' This is the DeleteKontakte request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKontakte", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteKontakteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKontakteResponse
        ''' <summary>
        ''' The DeleteKontakteResponse body is an empty contract.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKontakteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteKontakteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteKontakteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteOneArtikelRequest
        ''' <summary>
        ''' This is the DeleteOneArtikel request element, which is distinct from DeleteArtikel on
        ''' the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteOneArtikel", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteOneArtikelRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteOneArtikelResponse
        ''' <summary>
        ''' DeleteOneArtikelResponseBody has no members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteOneArtikelResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteOneArtikelResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteOneArtikelResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteEvrovanPersonalRequest
        ''' <summary>
        ''' This is the DeleteEvrovanPersonal request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteEvrovanPersonal", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteEvrovanPersonalRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteEvrovanPersonalResponse
        ''' <summary>
        ''' The DeleteEvrovanPersonalResponse body is empty, so nothing is returned.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteEvrovanPersonalResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteEvrovanPersonalResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteEvrovanPersonalResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteEvrovanZeitenRequest
        ''' <summary>
        ''' This is the DeleteEvrovanZeiten request element, which is separate from DeleteZeiten.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteEvrovanZeiten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteEvrovanZeitenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteEvrovanZeitenResponse
        ''' <summary>
        ''' DeleteEvrovanZeitenResponse carries no result.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteEvrovanZeitenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As DeleteEvrovanZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class DeleteEvrovanZeitenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateEinstellungRequest
        ''' <summary>
        ''' This is the UpdateEinstellung request element. It is singular, while GetEinstellungen
        ''' returns an array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateEinstellung", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateEinstellungRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateEinstellungResponse
        ''' <summary>
        ''' The UpdateEinstellungResponse body is empty, so the update returns no value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateEinstellungResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateEinstellungResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateEinstellungResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateBSDatenRequest
        ''' <summary>
        ''' This is the UpdateBSDaten request element, which is separate from UpdateBSDatenAll and
        ''' UpdateBSDatenVNR.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateBSDaten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateBSDatenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateBSDatenResponse
        ''' <summary>
        ''' UpdateBSDatenResponseBody declares no members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateBSDatenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateBSDatenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateBSDatenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateABestellRequest
        ''' <summary>
        ''' This is the UpdateABestell request element, which is distinct from UpdateABest.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateABestell", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateABestellRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateABestellResponse
        ''' <summary>
        ''' The UpdateABestellResponse body is empty.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateABestellResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateABestellResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateABestellResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateZeitRequest
        ''' <summary>
        ''' This is the UpdateZeit request element for one entry; UpdateZeiten is the plural call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateZeit", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateZeitRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateZeitResponse
        ''' <summary>
        ''' UpdateZeitResponse yields nothing, so errors come back only as SOAP faults.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateZeitResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateZeitResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateZeitResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateZeitenRequest
        ''' <summary>
        ''' This is the UpdateZeiten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateZeiten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateZeitenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateZeitenResponse
        ''' <summary>
        ''' The UpdateZeitenResponse body has no data members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateZeitenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateZeitenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAuftragRequest
        ''' <summary>
        ''' This is the UpdateAuftrag request element; UpdateAuftraege is the plural form.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAuftrag", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAuftragRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAuftragResponse
        ''' <summary>
        ''' UpdateAuftragResponseBody is empty, so no result is returned.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAuftragResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAuftragResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateAuftragResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAuftraegeRequest
        ''' <summary>
        ''' This is the UpdateAuftraege request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAuftraege", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAuftraegeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAuftraegeResponse
        ''' <summary>
        ''' The UpdateAuftraegeResponse body declares nothing to read.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAuftraegeResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAuftraegeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateAuftraegeResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateFeiertageRequest
        ''' <summary>
        ''' This is the UpdateFeiertage request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateFeiertage", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateFeiertageRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateFeiertageResponse
        ''' <summary>
        ''' UpdateFeiertageResponse carries no data.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateFeiertageResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateFeiertageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateFeiertageResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateBenutzerRequest
        ''' <summary>
        ''' This is the UpdateBenutzer request element; UpdateBenutzers is the plural operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateBenutzer", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateBenutzerRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateBenutzerResponse
        ''' <summary>
        ''' The UpdateBenutzerResponse body is an empty contract.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateBenutzerResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateBenutzerResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKundenRequest
        ''' <summary>
        ''' This is the UpdateKunden request element, the plural counterpart of UpdateKunde.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKunden", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKundenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKundenResponse
        ''' <summary>
        ''' UpdateKundenResponseBody has no members, so the call yields nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKundenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKundenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateKundenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMonatRequest
        ''' <summary>
        ''' This is the UpdateMonat request element; UpdateMonate is the plural form.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMonat", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMonatRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMonatResponse
        ''' <summary>
        ''' The UpdateMonatResponse body is empty.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMonatResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMonatResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateMonatResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMobileGeRequest
        ''' <summary>
        ''' This is the UpdateMobileGe request element, which is separate from UpdateMobileGeraete.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMobileGe", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMobileGeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMobileGeResponse
        ''' <summary>
        ''' UpdateMobileGeResponse returns no value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMobileGeResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMobileGeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateMobileGeResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMoGWSRequest
        ''' <summary>
        ''' This is the UpdateMoGWS request element. The name must match the service exactly, case
        ''' included.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMoGWS", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMoGWSRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMoGWSResponse
        ''' <summary>
        ''' The UpdateMoGWSResponse body declares no members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMoGWSResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMoGWSResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateMoGWSResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMonateRequest
        ''' <summary>
        ''' This is the UpdateMonate request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMonate", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMonateRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMonateResponse
        ''' <summary>
        ''' UpdateMonateResponseBody is empty, so success shows only as a reply without a fault.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMonateResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMonateResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateMonateResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAdresseRequest
        ''' <summary>
        ''' This is the UpdateAdresse request element; UpdateAdressen is the plural form.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAdresse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAdresseRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAdresseResponse
        ''' <summary>
        ''' The UpdateAdresseResponse body carries nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAdresseResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAdresseResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateAdresseResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateBenutzersRequest
        ''' <summary>
        ''' This is the UpdateBenutzers request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateBenutzers", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateBenutzersRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateBenutzersResponse
        ''' <summary>
        ''' UpdateBenutzersResponse has an empty body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateBenutzersResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateBenutzersResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateBenutzersResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAdressenRequest
        ''' <summary>
        ''' This is the UpdateAdressen request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAdressen", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAdressenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAdressenResponse
        ''' <summary>
        ''' The UpdateAdressenResponse body yields no value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAdressenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAdressenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateAdressenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateProjekteRequest
        ''' <summary>
        ''' This is the UpdateProjekte request element, the plural counterpart of UpdateProjekt.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateProjekte", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateProjekteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateProjekteResponse
        ''' <summary>
        ''' UpdateProjekteResponseBody declares no members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateProjekteResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateProjekteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateProjekteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateBSDatenAllRequest
        ''' <summary>
        ''' This is the UpdateBSDatenAll request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateBSDatenAll", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateBSDatenAllRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateBSDatenAllResponse
        ''' <summary>
        ''' The UpdateBSDatenAllResponse body is empty, so nothing is returned.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateBSDatenAllResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateBSDatenAllResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateBSDatenAllResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKostenstelleRequest
        ''' <summary>
        ''' This is the UpdateKostenstelle request element for one entry; UpdateKostenstellen is the
        ''' plural call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKostenstelle", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKostenstelleRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKostenstelleResponse
        ''' <summary>
        ''' UpdateKostenstelleResponse carries no data members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKostenstelleResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKostenstelleResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateKostenstelleResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateIAzeitenRequest
        ''' <summary>
        ''' This is the UpdateIAzeiten request element. The casing differs from GetIAuftragszeiten
        ''' and must stay as the service spells it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateIAzeiten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateIAzeitenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateIAzeitenResponse
        ''' <summary>
        ''' The UpdateIAzeitenResponse body is empty.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateIAzeitenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateIAzeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateIAzeitenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAusloeseRequest
        ''' <summary>
        ''' This is the UpdateAusloese request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAusloese", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAusloeseRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAusloeseResponse
        ''' <summary>
        ''' UpdateAusloeseResponseBody has no members, so no result comes back.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAusloeseResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAusloeseResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateAusloeseResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateFahrtkostenRequest
        ''' <summary>
        ''' This is the UpdateFahrtkosten request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateFahrtkosten", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateFahrtkostenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateFahrtkostenResponse
        ''' <summary>
        ''' The UpdateFahrtkostenResponse body declares nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateFahrtkostenResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateFahrtkostenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateFahrtkostenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMaschineRequest
        ''' <summary>
        ''' This is the UpdateMaschine request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMaschine", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMaschineRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateMaschineResponse
        ''' <summary>
        ''' UpdateMaschineResponse returns no value; failures arrive only as faults.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMaschineResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateMaschineResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateMaschineResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateTerminartRequest
        ''' <summary>
        ''' This is the UpdateTerminart request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateTerminart", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateTerminartRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateTerminartResponse
        ''' <summary>
        ''' The UpdateTerminartResponse body is an empty contract.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateTerminartResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateTerminartResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateTerminartResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAnfahrtRequest
        ''' <summary>
        ''' This is the UpdateAnfahrt request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAnfahrt", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAnfahrtRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAnfahrtResponse
        ''' <summary>
        ''' UpdateAnfahrtResponseBody is empty.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAnfahrtResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateAnfahrtResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateAnfahrtResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKFZRequest
        ''' <summary>
        ''' This is the UpdateKFZ request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKFZ", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKFZRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKFZResponse
        ''' <summary>
        ''' The UpdateKFZResponse body has no data members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKFZResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateKFZResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateKFZResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateADGruppeRequest
        ''' <summary>
        ''' This is the UpdateADGruppe request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateADGruppe", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateADGruppeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateADGruppeResponse
        ''' <summary>
        ''' UpdateADGruppeResponse yields nothing to the caller.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateADGruppeResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateADGruppeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateADGruppeResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateProfilRequest
        ''' <summary>
        ''' This is the UpdateProfil request element, the last operation pair in this file.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateProfil", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateProfilRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateProfilResponse
        ''' <summary>
        ''' The UpdateProfilResponse body is empty, so the update returns no value and only a fault
        ''' would signal an error.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateProfilResponse", [Namespace]:="http://www.zeitdienst.example/Velbefen", Order:=0)>
        Public Body As UpdateProfilResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class UpdateProfilResponseBody
    End Class

End Namespace
