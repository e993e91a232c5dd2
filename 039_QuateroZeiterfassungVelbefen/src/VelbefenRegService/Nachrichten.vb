' The message contracts of VelbefenRegService that its client (KundenRegServiceSoapClient.vb) builds and reads:
' one Request/Response wrapper per operation, written from the client's calls.
Namespace VelbefenRegService

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteNotizRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;DeleteNotiz&gt; is the root of the SOAP body,
        ''' and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteNotiz", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteNotizRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteNotizResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;DeleteNotizResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteNotizResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteNotizResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteNotizResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAdressgruppenRequest
        ''' <summary>
        ''' Only the Name DeleteAdressgruppen reaches the wire, not the field name Body; changing
        ''' Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAdressgruppen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteAdressgruppenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteAdressgruppenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteAdressgruppenResponse&gt; surfaces as an
        ''' exception from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteAdressgruppenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteAdressgruppenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteAdressgruppenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAdressenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;DeleteLSAdressen&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAdressen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAdressenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAdressenRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;DeleteLSAdressen&gt;; the element
        ''' takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAdressenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element DeleteLSAdressenResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAdressenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAdressenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAdressenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAdressgruppenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of DeleteLSAdressgruppen; with a single part
        ''' it orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAdressgruppen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAdressgruppenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAdressgruppenRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAdressgruppenResponse
        ''' <summary>
        ''' The element and DeleteLSAdressgruppenResponseBody use one namespace, so the body's
        ''' children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAdressgruppenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAdressgruppenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAdressgruppenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAnfahrtenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;DeleteLSAnfahrten&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAnfahrten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAnfahrtenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAnfahrtenRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAnfahrtenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;DeleteLSAnfahrtenResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAnfahrtenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAnfahrtenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAnfahrtenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSArbeitszeitmodellRequest
        ''' <summary>
        ''' Only the Name DeleteLSArbeitszeitmodell reaches the wire, not the field name Body;
        ''' changing Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSArbeitszeitmodell", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSArbeitszeitmodellRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSArbeitszeitmodellRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSArbeitszeitmodellResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteLSArbeitszeitmodellResponse&gt; surfaces as an
        ''' exception from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSArbeitszeitmodellResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSArbeitszeitmodellResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSArbeitszeitmodellResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSArtikelRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;DeleteLSArtikel&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSArtikel", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSArtikelRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSArtikelRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;DeleteLSArtikel&gt;; the element takes
        ''' the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSArtikelResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element DeleteLSArtikelResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSArtikelResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSArtikelResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSArtikelResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAuftragArtikelRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of DeleteLSAuftragArtikel; with a single part
        ''' it orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAuftragArtikel", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAuftragArtikelRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAuftragArtikelRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAuftragArtikelResponse
        ''' <summary>
        ''' The element and DeleteLSAuftragArtikelResponseBody use one namespace, so the body's
        ''' children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAuftragArtikelResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAuftragArtikelResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAuftragArtikelResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAufgabenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;DeleteLSAufgaben&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAufgaben", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAufgabenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAufgabenRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAufgabenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;DeleteLSAufgabenResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAufgabenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAufgabenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAufgabenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAuftraegeRequest
        ''' <summary>
        ''' Only the Name DeleteLSAuftraege reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAuftraege", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAuftraegeRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAuftraegeRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAuftraegeResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteLSAuftraegeResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAuftraegeResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAuftraegeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAuftraegeResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAusloesenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;DeleteLSAusloesen&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAusloesen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAusloesenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAusloesenRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;DeleteLSAusloesen&gt;; the element
        ''' takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSAusloesenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element DeleteLSAusloesenResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSAusloesenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSAusloesenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSAusloesenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportAZMRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of DeleteLSImportAZM; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportAZM", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportAZMRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportAZMRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportAZMResponse
        ''' <summary>
        ''' The element and DeleteLSImportAZMResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportAZMResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportAZMResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportAZMResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSBenutzerRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;DeleteLSBenutzer&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSBenutzer", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSBenutzerRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSBenutzerRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSBenutzerResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;DeleteLSBenutzerResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSBenutzerResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSBenutzerResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSBSDatenRequest
        ''' <summary>
        ''' Only the Name DeleteLSBSDaten reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSBSDaten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSBSDatenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSBSDatenRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSBSDatenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteLSBSDatenResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSBSDatenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSBSDatenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSBSDatenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSChecklisteRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;DeleteLSCheckliste&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSCheckliste", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSChecklisteRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSChecklisteRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;DeleteLSCheckliste&gt;; the element
        ''' takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSChecklisteResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element DeleteLSChecklisteResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSChecklisteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSChecklisteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSChecklisteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSChecklistenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of DeleteLSChecklisten; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSChecklisten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSChecklistenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSChecklistenRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSChecklistenResponse
        ''' <summary>
        ''' The element and DeleteLSChecklistenResponseBody use one namespace, so the body's
        ''' children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSChecklistenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSChecklistenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSChecklistenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSDayRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;DeleteLSDay&gt; is the root of the SOAP body,
        ''' and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSDay", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSDayRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSDayRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSDayResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;DeleteLSDayResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSDayResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSDayResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSDayResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSEinstellungenRequest
        ''' <summary>
        ''' Only the Name DeleteLSEinstellungen reaches the wire, not the field name Body; changing
        ''' Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSEinstellungen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSEinstellungenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSEinstellungenRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSEinstellungenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteLSEinstellungenResponse&gt; surfaces as an
        ''' exception from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSEinstellungenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSEinstellungenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSEinstellungenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSFahrtkostenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;DeleteLSFahrtkosten&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSFahrtkosten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSFahrtkostenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSFahrtkostenRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;DeleteLSFahrtkosten&gt;; the element
        ''' takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSFahrtkostenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element DeleteLSFahrtkostenResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSFahrtkostenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSFahrtkostenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSFahrtkostenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSFeiertageRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of DeleteLSFeiertage; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSFeiertage", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSFeiertageRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSFeiertageRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSFeiertageResponse
        ''' <summary>
        ''' The element and DeleteLSFeiertageResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSFeiertageResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSFeiertageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSFeiertageResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSHaendlerRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;DeleteLSHaendler&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSHaendler", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSHaendlerRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSHaendlerRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSHaendlerResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;DeleteLSHaendlerResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSHaendlerResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSHaendlerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSHaendlerResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportierteAuftragszeitenRequest
        ''' <summary>
        ''' Only the Name DeleteLSImportierteAuftragszeiten reaches the wire, not the field name
        ''' Body; changing Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportierteAuftragszeiten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportierteAuftragszeitenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportierteAuftragszeitenRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportierteAuftragszeitenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteLSImportierteAuftragszeitenResponse&gt; surfaces
        ''' as an exception from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportierteAuftragszeitenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportierteAuftragszeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportierteAuftragszeitenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportWARequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;DeleteLSImportWA&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportWA", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportWARequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportWARequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;DeleteLSImportWA&gt;; the element
        ''' takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportWAResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element DeleteLSImportWAResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportWAResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportWAResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportWAResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportTARequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of DeleteLSImportTA; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportTA", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportTARequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportTARequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportTAResponse
        ''' <summary>
        ''' The element and DeleteLSImportTAResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportTAResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportTAResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportTAResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSKFZRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;DeleteLSKFZ&gt; is the root of the SOAP body,
        ''' and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSKFZ", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSKFZRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSKFZRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSKFZResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;DeleteLSKFZResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSKFZResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSKFZResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSKFZResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSKontakteRequest
        ''' <summary>
        ''' Only the Name DeleteLSKontakte reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSKontakte", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSKontakteRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSKontakteRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSKontakteResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteLSKontakteResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSKontakteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSKontakteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSKontakteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSKostenstellenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;DeleteLSKostenstellen&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSKostenstellen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSKostenstellenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSKostenstellenRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;DeleteLSKostenstellen&gt;; the element
        ''' takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSKostenstellenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element DeleteLSKostenstellenResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSKostenstellenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSKostenstellenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSKostenstellenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportKostenstelleRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of DeleteLSImportKostenstelle; with a single
        ''' part it orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportKostenstelle", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportKostenstelleRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportKostenstelleRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportKostenstelleResponse
        ''' <summary>
        ''' The element and DeleteLSImportKostenstelleResponseBody use one namespace, so the body's
        ''' children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportKostenstelleResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportKostenstelleResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportKostenstelleResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSKundenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;DeleteLSKunden&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSKunden", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSKundenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSKundenRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSKundenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;DeleteLSKundenResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSKundenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSKundenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSKundenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSMaschinenRequest
        ''' <summary>
        ''' Only the Name DeleteLSMaschinen reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSMaschinen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSMaschinenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSMaschinenRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSMaschinenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteLSMaschinenResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSMaschinenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSMaschinenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSMaschinenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSMessprotokolleRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;DeleteLSMessprotokolle&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSMessprotokolle", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSMessprotokolleRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSMessprotokolleRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;DeleteLSMessprotokolle&gt;; the
        ''' element takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSMessprotokolleResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element DeleteLSMessprotokolleResponse is the
        ''' reply body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSMessprotokolleResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSMessprotokolleResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSMessprotokolleResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSMesswerteRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of DeleteLSMesswerte; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSMesswerte", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSMesswerteRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSMesswerteRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSMesswerteResponse
        ''' <summary>
        ''' The element and DeleteLSMesswerteResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSMesswerteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSMesswerteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSMesswerteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSMGWSRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;DeleteLSMGWS&gt; is the root of the SOAP body,
        ''' and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSMGWS", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSMGWSRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSMGWSRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSMGWSResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;DeleteLSMGWSResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSMGWSResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSMGWSResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSMGWSResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSMobileGeraeteRequest
        ''' <summary>
        ''' Only the Name DeleteLSMobileGeraete reaches the wire, not the field name Body; changing
        ''' Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSMobileGeraete", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSMobileGeraeteRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSMobileGeraeteRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSMobileGeraeteResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteLSMobileGeraeteResponse&gt; surfaces as an
        ''' exception from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSMobileGeraeteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSMobileGeraeteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSMobileGeraeteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSMonateRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;DeleteLSMonate&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSMonate", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSMonateRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSMonateRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;DeleteLSMonate&gt;; the element takes
        ''' the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSMonateResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element DeleteLSMonateResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSMonateResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSMonateResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSMonateResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportPersonalRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of DeleteLSImportPersonal; with a single part
        ''' it orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportPersonal", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportPersonalRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportPersonalRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportPersonalResponse
        ''' <summary>
        ''' The element and DeleteLSImportPersonalResponseBody use one namespace, so the body's
        ''' children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportPersonalResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportPersonalResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportPersonalResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSProfileRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;DeleteLSProfile&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSProfile", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSProfileRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSProfileRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSProfileResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;DeleteLSProfileResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSProfileResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSProfileResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSProfileResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSProjekteRequest
        ''' <summary>
        ''' Only the Name DeleteLSProjekte reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSProjekte", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSProjekteRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSProjekteRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSProjekteResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteLSProjekteResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSProjekteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSProjekteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSProjekteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSTageRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;DeleteLSTage&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSTage", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSTageRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSTageRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;DeleteLSTage&gt;; the element takes
        ''' the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSTageResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element DeleteLSTageResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSTageResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSTageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSTageResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSTagesAbweichungenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of DeleteLSTagesAbweichungen; with a single
        ''' part it orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSTagesAbweichungen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSTagesAbweichungenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSTagesAbweichungenRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSTagesAbweichungenResponse
        ''' <summary>
        ''' The element and DeleteLSTagesAbweichungenResponseBody use one namespace, so the body's
        ''' children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSTagesAbweichungenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSTagesAbweichungenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSTagesAbweichungenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSTerminartenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;DeleteLSTerminarten&gt; is the root of the
        ''' SOAP body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSTerminarten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSTerminartenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSTerminartenRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSTerminartenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;DeleteLSTerminartenResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSTerminartenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSTerminartenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSTerminartenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSTextbausteineRequest
        ''' <summary>
        ''' Only the Name DeleteLSTextbausteine reaches the wire, not the field name Body; changing
        ''' Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSTextbausteine", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSTextbausteineRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSTextbausteineRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSTextbausteineResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteLSTextbausteineResponse&gt; surfaces as an
        ''' exception from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSTextbausteineResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSTextbausteineResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSTextbausteineResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSUeberstundenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;DeleteLSUeberstunden&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSUeberstunden", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSUeberstundenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSUeberstundenRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;DeleteLSUeberstunden&gt;; the element
        ''' takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSUeberstundenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element DeleteLSUeberstundenResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSUeberstundenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSUeberstundenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSUeberstundenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSVorlagenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of DeleteLSVorlagen; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSVorlagen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSVorlagenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSVorlagenRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSVorlagenResponse
        ''' <summary>
        ''' The element and DeleteLSVorlagenResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSVorlagenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSVorlagenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSVorlagenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSWochenAbweichungenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;DeleteLSWochenAbweichungen&gt; is the root of
        ''' the SOAP body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSWochenAbweichungen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSWochenAbweichungenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSWochenAbweichungenRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSWochenAbweichungenResponse
        ''' <summary>
        ''' The reply is read only if its body element is
        ''' &lt;DeleteLSWochenAbweichungenResponse&gt;; XML names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSWochenAbweichungenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSWochenAbweichungenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSWochenAbweichungenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSExportZeitenRequest
        ''' <summary>
        ''' Only the Name DeleteLSExportZeiten reaches the wire, not the field name Body; changing
        ''' Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSExportZeiten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSExportZeitenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSExportZeitenRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSExportZeitenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteLSExportZeitenResponse&gt; surfaces as an
        ''' exception from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSExportZeitenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSExportZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSExportZeitenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportZeitenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;DeleteLSImportZeiten&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportZeiten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportZeitenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportZeitenRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;DeleteLSImportZeiten&gt;; the element
        ''' takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSImportZeitenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element DeleteLSImportZeitenResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSImportZeitenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSImportZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSImportZeitenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSZulagenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of DeleteLSZulagen; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSZulagen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSZulagenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSZulagenRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSZulagenResponse
        ''' <summary>
        ''' The element and DeleteLSZulagenResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSZulagenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSZulagenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSZulagenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKundenDatenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetKundenDaten&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenDaten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetKundenDatenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetKundenDatenRequestBody
        ''' <summary>
        ''' Order:=0 keeps &lt;log&gt; ahead of &lt;id&gt;. Without Order values the serializer
        ''' sorts members alphabetically and would write &lt;id&gt; before &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
        ''' <summary>
        ''' Order:=1 puts &lt;id&gt; after &lt;log&gt;. As an Integer it is always written, so an id
        ''' that was never set goes out as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public id As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKundenDatenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetKundenDatenResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenDatenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetKundenDatenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetKundenDatenResponseBody
        ''' <summary>
        ''' This is a single Anwdaten, unlike the array in GetKundenResult, and an absent element
        ''' leaves it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetKundenDatenResult As Anwdaten
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetUpdateHistorieRequest
        ''' <summary>
        ''' Only the Name GetUpdateHistorie reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUpdateHistorie", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetUpdateHistorieRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetUpdateHistorieRequestBody
        ''' <summary>
        ''' With Order:=0, &lt;log&gt; is written first and &lt;prog&gt; follows it inside
        ''' &lt;GetUpdateHistorie&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
        ''' <summary>
        ''' Order:=1 matches the alphabetical order of log and prog, so the sequence survives only
        ''' as long as these names stay or the Order values are kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)> Public prog As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetUpdateHistorieResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetUpdateHistorieResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUpdateHistorieResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetUpdateHistorieResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetUpdateHistorieResponseBody
        ''' <summary>
        ''' This is read as an array of UpdateHis, the same item type GetUpdateHisResult uses; an
        ''' absent element leaves it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetUpdateHistorieResult As UpdateHis()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKundenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetKunden&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKunden", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetKundenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetKundenRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetKundenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetKundenResponse is the reply body itself
        ''' and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetKundenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetKundenResponseBody
        ''' <summary>
        ''' This is an array of Anwdaten, whereas GetKundenDaten returns a single one for a given
        ''' id.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetKundenResult As Anwdaten()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetBenutzerRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetBenutzer; with a single part it orders
        ''' nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetBenutzer", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetBenutzerRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetBenutzerRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetBenutzerResponse
        ''' <summary>
        ''' The element and GetBenutzerResponseBody use one namespace, so the body's children sit in
        ''' the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetBenutzerResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetBenutzerResponseBody
        ''' <summary>
        ''' &lt;GetBenutzerResult&gt; is read into this RABenutzer array; an absent element leaves
        ''' it Nothing, so check it before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetBenutzerResult As RABenutzer()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetUpdateHisRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetUpdateHis&gt; is the root of the SOAP body,
        ''' and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUpdateHis", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetUpdateHisRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetUpdateHisRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;GetUpdateHis&gt;; the element takes
        ''' the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetUpdateHisResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetUpdateHisResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUpdateHisResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetUpdateHisResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetUpdateHisResponseBody
        ''' <summary>
        ''' The element name comes from the field, so GetUpdateHisResult must keep this spelling to
        ''' match the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetUpdateHisResult As UpdateHis()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetProfilsRequest
        ''' <summary>
        ''' Only the Name GetProfils reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetProfils", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetProfilsRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetProfilsRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetProfilsResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetProfilsResponse&gt; surfaces as an exception from
        ''' the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetProfilsResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetProfilsResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetProfilsResponseBody
        ''' <summary>
        ''' An empty result element gives a zero-length RAProfil array, and a nil one gives Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetProfilsResult As RAProfil()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEinstellungenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetEinstellungen&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEinstellungen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetEinstellungenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetEinstellungenRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetEinstellungenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetEinstellungenResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetEinstellungenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetEinstellungenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetEinstellungenResponseBody
        ''' <summary>
        ''' Items keep the reply's order, so index 0 is the first RAEinstellung the service sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetEinstellungenResult As RAEinstellung()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetNotizenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetNotizen; with a single part it orders
        ''' nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetNotizen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetNotizenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetNotizenRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetNotizenResponse
        ''' <summary>
        ''' The element and GetNotizenResponseBody use one namespace, so the body's children sit in
        ''' the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetNotizenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetNotizenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetNotizenResponseBody
        ''' <summary>
        ''' Notiz is a data contract in the service namespace, so each item's members resolve there;
        ''' an absent element leaves the array Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetNotizenResult As Notiz()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAdressenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetLSAdressen&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAdressen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAdressenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAdressenRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;GetLSAdressen&gt;; the element takes
        ''' the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAdressenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetLSAdressenResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAdressenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAdressenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAdressenResponseBody
        ''' <summary>
        ''' &lt;GetLSAdressenResult&gt; is read into this Adresse array; an absent element leaves it
        ''' Nothing, so check it before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSAdressenResult As Adresse()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAdressgruppenRequest
        ''' <summary>
        ''' Only the Name GetLSAdressgruppen reaches the wire, not the field name Body; changing
        ''' Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAdressgruppen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAdressgruppenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAdressgruppenRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAdressgruppenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetLSAdressgruppenResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAdressgruppenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAdressgruppenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAdressgruppenResponseBody
        ''' <summary>
        ''' The element name comes from the field, so GetLSAdressgruppenResult must keep this
        ''' spelling to match the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSAdressgruppenResult As Adressgruppen()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAnfahrtenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetLSAnfahrten&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAnfahrten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAnfahrtenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAnfahrtenRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAnfahrtenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetLSAnfahrtenResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAnfahrtenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAnfahrtenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAnfahrtenResponseBody
        ''' <summary>
        ''' An empty result element gives a zero-length Anfahrt array, and a nil one gives Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSAnfahrtenResult As Anfahrt()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSArbeitszeitmodellRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetLSArbeitszeitmodell; with a single part
        ''' it orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSArbeitszeitmodell", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSArbeitszeitmodellRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSArbeitszeitmodellRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSArbeitszeitmodellResponse
        ''' <summary>
        ''' The element and GetLSArbeitszeitmodellResponseBody use one namespace, so the body's
        ''' children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSArbeitszeitmodellResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSArbeitszeitmodellResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSArbeitszeitmodellResponseBody
        ''' <summary>
        ''' Items keep the reply's order, so index 0 is the first Arbeitszeitmodell the service
        ''' sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSArbeitszeitmodellResult As Arbeitszeitmodell()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSArtikelRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetLSArtikel&gt; is the root of the SOAP body,
        ''' and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSArtikel", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSArtikelRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSArtikelRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;GetLSArtikel&gt;; the element takes
        ''' the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSArtikelResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetLSArtikelResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSArtikelResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSArtikelResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSArtikelResponseBody
        ''' <summary>
        ''' &lt;GetLSArtikelResult&gt; is read into this Artikel array; an absent element leaves it
        ''' Nothing, so check it before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSArtikelResult As Artikel()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAuftragsArtikelRequest
        ''' <summary>
        ''' Only the Name GetLSAuftragsArtikel reaches the wire, not the field name Body; changing
        ''' Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAuftragsArtikel", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAuftragsArtikelRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAuftragsArtikelRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAuftragsArtikelResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetLSAuftragsArtikelResponse&gt; surfaces as an
        ''' exception from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAuftragsArtikelResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAuftragsArtikelResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAuftragsArtikelResponseBody
        ''' <summary>
        ''' The element name comes from the field, so GetLSAuftragsArtikelResult must keep this
        ''' spelling to match the ArtikelBestell list in the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSAuftragsArtikelResult As ArtikelBestell()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAufgabenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetLSAufgaben&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAufgaben", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAufgabenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAufgabenRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAufgabenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetLSAufgabenResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAufgabenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAufgabenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAufgabenResponseBody
        ''' <summary>
        ''' An empty result element gives a zero-length Aufgabe array, and a nil one gives Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSAufgabenResult As Aufgabe()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAuftraegeRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetLSAuftraege; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAuftraege", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAuftraegeRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAuftraegeRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAuftraegeResponse
        ''' <summary>
        ''' The element and GetLSAuftraegeResponseBody use one namespace, so the body's children sit
        ''' in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAuftraegeResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAuftraegeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAuftraegeResponseBody
        ''' <summary>
        ''' Items keep the reply's order, so index 0 is the first AuftragL the service sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSAuftraegeResult As AuftragL()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAusloesenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetLSAusloesen&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAusloesen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAusloesenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAusloesenRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;GetLSAusloesen&gt;; the element takes
        ''' the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAusloesenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetLSAusloesenResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAusloesenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAusloesenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAusloesenResponseBody
        ''' <summary>
        ''' Ausloese is a data contract in the service namespace, so each item's members resolve
        ''' there; an absent element leaves the array Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSAusloesenResult As Ausloese()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportAZMRequest
        ''' <summary>
        ''' Only the Name GetLSImportAZM reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportAZM", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportAZMRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportAZMRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportAZMResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetLSImportAZMResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportAZMResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportAZMResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportAZMResponseBody
        ''' <summary>
        ''' &lt;GetLSImportAZMResult&gt; is read into this AZMI array; an absent element leaves it
        ''' Nothing, so check it before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSImportAZMResult As AZMI()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSBenutzerRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetLSBenutzer&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSBenutzer", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSBenutzerRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSBenutzerRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSBenutzerResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetLSBenutzerResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSBenutzerResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSBenutzerResponseBody
        ''' <summary>
        ''' The element name comes from the field, so GetLSBenutzerResult must keep this spelling to
        ''' match the Benutzer list in the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSBenutzerResult As Benutzer()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSBSDatenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetLSBSDaten; with a single part it orders
        ''' nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSBSDaten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSBSDatenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSBSDatenRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSBSDatenResponse
        ''' <summary>
        ''' The element and GetLSBSDatenResponseBody use one namespace, so the body's children sit
        ''' in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSBSDatenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSBSDatenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSBSDatenResponseBody
        ''' <summary>
        ''' An empty result element gives a zero-length BSDaten array, and a nil one gives Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSBSDatenResult As BSDaten()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSChecklisteRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetLSCheckliste&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSCheckliste", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSChecklisteRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSChecklisteRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;GetLSCheckliste&gt;; the element takes
        ''' the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSChecklisteResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetLSChecklisteResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSChecklisteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSChecklisteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSChecklisteResponseBody
        ''' <summary>
        ''' Items keep the reply's order, so index 0 is the first Checkliste the service sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSChecklisteResult As Checkliste()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSChecklistenRequest
        ''' <summary>
        ''' Only the Name GetLSChecklisten reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSChecklisten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSChecklistenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSChecklistenRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSChecklistenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetLSChecklistenResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSChecklistenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSChecklistenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSChecklistenResponseBody
        ''' <summary>
        ''' &lt;GetLSChecklistenResult&gt; is read into this Checklisten array; an absent element
        ''' leaves it Nothing, so check it before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSChecklistenResult As Checklisten()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSDayRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetLSDay&gt;, and its members become
        ''' child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSDay", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSDayRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSDayRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSDayResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetLSDayResponse is the reply body itself
        ''' and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSDayResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSDayResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSDayResponseBody
        ''' <summary>
        ''' The element name comes from the field, so GetLSDayResult must keep this spelling to
        ''' match the Day list in the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSDayResult As Day()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSEinstellungenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetLSEinstellungen; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSEinstellungen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSEinstellungenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSEinstellungenRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSEinstellungenResponse
        ''' <summary>
        ''' The element and GetLSEinstellungenResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSEinstellungenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSEinstellungenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSEinstellungenResponseBody
        ''' <summary>
        ''' An empty result element gives a zero-length Einstellungen array, and a nil one gives
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSEinstellungenResult As Einstellungen()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSFahrtkostenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetLSFahrtkosten&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSFahrtkosten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSFahrtkostenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSFahrtkostenRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;GetLSFahrtkosten&gt;; the element
        ''' takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSFahrtkostenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetLSFahrtkostenResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSFahrtkostenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSFahrtkostenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSFahrtkostenResponseBody
        ''' <summary>
        ''' Items keep the reply's order, so index 0 is the first Fahrtkosten the service sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSFahrtkostenResult As Fahrtkosten()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSFeiertageRequest
        ''' <summary>
        ''' Only the Name GetLSFeiertage reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSFeiertage", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSFeiertageRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSFeiertageRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSFeiertageResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetLSFeiertageResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSFeiertageResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSFeiertageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSFeiertageResponseBody
        ''' <summary>
        ''' &lt;GetLSFeiertageResult&gt; is read into this Feiertag array; an absent element leaves
        ''' it Nothing, so check it before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSFeiertageResult As Feiertag()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSHaendlerRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetLSHaendler&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSHaendler", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSHaendlerRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSHaendlerRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSHaendlerResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetLSHaendlerResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSHaendlerResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSHaendlerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSHaendlerResponseBody
        ''' <summary>
        ''' The element name comes from the field, so GetLSHaendlerResult must keep this spelling to
        ''' match the Haendler list in the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSHaendlerResult As Haendler()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportierteAuftragszeitenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetLSImportierteAuftragszeiten; with a
        ''' single part it orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportierteAuftragszeiten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportierteAuftragszeitenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportierteAuftragszeitenRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportierteAuftragszeitenResponse
        ''' <summary>
        ''' The element and GetLSImportierteAuftragszeitenResponseBody use one namespace, so the
        ''' body's children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportierteAuftragszeitenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportierteAuftragszeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportierteAuftragszeitenResponseBody
        ''' <summary>
        ''' An empty result element gives a zero-length IAuftragsZeiten array, and a nil one gives
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSImportierteAuftragszeitenResult As IAuftragsZeiten()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportWARequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetLSImportWA&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportWA", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportWARequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportWARequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;GetLSImportWA&gt;; the element takes
        ''' the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportWAResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetLSImportWAResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportWAResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportWAResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportWAResponseBody
        ''' <summary>
        ''' Items keep the reply's order, so index 0 is the first Import_WochenAbweichung the
        ''' service sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSImportWAResult As Import_WochenAbweichung()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportTARequest
        ''' <summary>
        ''' Only the Name GetLSImportTA reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportTA", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportTARequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportTARequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportTAResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetLSImportTAResponse&gt; surfaces as an exception from
        ''' the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportTAResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportTAResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportTAResponseBody
        ''' <summary>
        ''' &lt;GetLSImportTAResult&gt; is read into this Import_TagesAbweichung array; an absent
        ''' element leaves it Nothing, so check it before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSImportTAResult As Import_TagesAbweichung()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSKFZsRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetLSKFZs&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSKFZs", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSKFZsRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSKFZsRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSKFZsResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetLSKFZsResponse is the reply body itself
        ''' and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSKFZsResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSKFZsResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSKFZsResponseBody
        ''' <summary>
        ''' The element name comes from the field, so GetLSKFZsResult must keep this spelling to
        ''' match the KFZ list in the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSKFZsResult As KFZ()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSKontakteRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetLSKontakte; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSKontakte", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSKontakteRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSKontakteRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSKontakteResponse
        ''' <summary>
        ''' The element and GetLSKontakteResponseBody use one namespace, so the body's children sit
        ''' in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSKontakteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSKontakteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSKontakteResponseBody
        ''' <summary>
        ''' An empty result element gives a zero-length Kontakt array, and a nil one gives Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSKontakteResult As Kontakt()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSKostenstellenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetLSKostenstellen&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSKostenstellen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSKostenstellenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSKostenstellenRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;GetLSKostenstellen&gt;; the element
        ''' takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSKostenstellenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetLSKostenstellenResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSKostenstellenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSKostenstellenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSKostenstellenResponseBody
        ''' <summary>
        ''' Items keep the reply's order, so index 0 is the first Kostenstelle the service sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSKostenstellenResult As Kostenstelle()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportKostRequest
        ''' <summary>
        ''' Only the Name GetLSImportKost reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportKost", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportKostRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportKostRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportKostResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetLSImportKostResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportKostResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportKostResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportKostResponseBody
        ''' <summary>
        ''' &lt;GetLSImportKostResult&gt; is read into this KoStI array; an absent element leaves it
        ''' Nothing, so check it before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSImportKostResult As KoStI()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSKundenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetLSKunden&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSKunden", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSKundenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSKundenRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSKundenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetLSKundenResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSKundenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSKundenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSKundenResponseBody
        ''' <summary>
        ''' The element name comes from the field, so GetLSKundenResult must keep this spelling to
        ''' match the Kunde list in the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSKundenResult As Kunde()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSMaschinenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetLSMaschinen; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSMaschinen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSMaschinenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSMaschinenRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSMaschinenResponse
        ''' <summary>
        ''' The element and GetLSMaschinenResponseBody use one namespace, so the body's children sit
        ''' in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSMaschinenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSMaschinenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSMaschinenResponseBody
        ''' <summary>
        ''' An empty result element gives a zero-length Maschine array, and a nil one gives Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSMaschinenResult As Maschine()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSMessprotokolleRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetLSMessprotokolle&gt; is the root of the
        ''' SOAP body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSMessprotokolle", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSMessprotokolleRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSMessprotokolleRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;GetLSMessprotokolle&gt;; the element
        ''' takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSMessprotokolleResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetLSMessprotokolleResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSMessprotokolleResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSMessprotokolleResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSMessprotokolleResponseBody
        ''' <summary>
        ''' Items keep the reply's order, so index 0 is the first Messprotokoll the service sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSMessprotokolleResult As Messprotokoll()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSMesswerteRequest
        ''' <summary>
        ''' Only the Name GetLSMesswerte reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSMesswerte", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSMesswerteRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSMesswerteRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSMesswerteResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetLSMesswerteResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSMesswerteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSMesswerteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSMesswerteResponseBody
        ''' <summary>
        ''' &lt;GetLSMesswerteResult&gt; is read into this Messwerte array; an absent element leaves
        ''' it Nothing, so check it before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSMesswerteResult As Messwerte()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSMGWSRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetLSMGWS&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSMGWS", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSMGWSRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSMGWSRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSMGWSResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetLSMGWSResponse is the reply body itself
        ''' and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSMGWSResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSMGWSResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSMGWSResponseBody
        ''' <summary>
        ''' The element name comes from the field, so GetLSMGWSResult must keep this spelling to
        ''' match the MGWS list in the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSMGWSResult As MGWS()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSMobileGeraeteRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetLSMobileGeraete; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSMobileGeraete", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSMobileGeraeteRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSMobileGeraeteRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSMobileGeraeteResponse
        ''' <summary>
        ''' The element and GetLSMobileGeraeteResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSMobileGeraeteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSMobileGeraeteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSMobileGeraeteResponseBody
        ''' <summary>
        ''' An empty result element gives a zero-length MobilesGe array, and a nil one gives
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSMobileGeraeteResult As MobilesGe()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSMonateRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetLSMonate&gt; is the root of the SOAP body,
        ''' and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSMonate", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSMonateRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSMonateRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;GetLSMonate&gt;; the element takes the
        ''' field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSMonateResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetLSMonateResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSMonateResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSMonateResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSMonateResponseBody
        ''' <summary>
        ''' Items keep the reply's order, so index 0 is the first Monat the service sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSMonateResult As Monat()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportPersonalRequest
        ''' <summary>
        ''' Only the Name GetLSImportPersonal reaches the wire, not the field name Body; changing
        ''' Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportPersonal", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportPersonalRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportPersonalRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportPersonalResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetLSImportPersonalResponse&gt; surfaces as an
        ''' exception from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportPersonalResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportPersonalResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportPersonalResponseBody
        ''' <summary>
        ''' &lt;GetLSImportPersonalResult&gt; is read into this PersI array; an absent element
        ''' leaves it Nothing, so check it before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSImportPersonalResult As PersI()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSProfileRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetLSProfile&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSProfile", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSProfileRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSProfileRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSProfileResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetLSProfileResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSProfileResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSProfileResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSProfileResponseBody
        ''' <summary>
        ''' The element name comes from the field, so GetLSProfileResult must keep this spelling to
        ''' match the Profil list in the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSProfileResult As Profil()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSProjekteRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetLSProjekte; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSProjekte", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSProjekteRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSProjekteRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSProjekteResponse
        ''' <summary>
        ''' The element and GetLSProjekteResponseBody use one namespace, so the body's children sit
        ''' in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSProjekteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSProjekteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSProjekteResponseBody
        ''' <summary>
        ''' An empty result element gives a zero-length Projekt array, and a nil one gives Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSProjekteResult As Projekt()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSTageRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetLSTage&gt; is the root of the SOAP body,
        ''' and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSTage", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSTageRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSTageRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;GetLSTage&gt;; the element takes the
        ''' field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSTageResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetLSTageResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSTageResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSTageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSTageResponseBody
        ''' <summary>
        ''' Items keep the reply's order, so index 0 is the first Tag the service sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSTageResult As Tag()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSTagesAbweichungenRequest
        ''' <summary>
        ''' Only the Name GetLSTagesAbweichungen reaches the wire, not the field name Body; changing
        ''' Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSTagesAbweichungen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSTagesAbweichungenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSTagesAbweichungenRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSTagesAbweichungenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetLSTagesAbweichungenResponse&gt; surfaces as an
        ''' exception from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSTagesAbweichungenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSTagesAbweichungenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSTagesAbweichungenResponseBody
        ''' <summary>
        ''' &lt;GetLSTagesAbweichungenResult&gt; is read into this TagesAbweichung array; an absent
        ''' element leaves it Nothing, so check it before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSTagesAbweichungenResult As TagesAbweichung()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSTerminartenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetLSTerminarten&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSTerminarten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSTerminartenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSTerminartenRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSTerminartenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetLSTerminartenResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSTerminartenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSTerminartenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSTerminartenResponseBody
        ''' <summary>
        ''' The element name comes from the field, so GetLSTerminartenResult must keep this spelling
        ''' to match the Terminart list in the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSTerminartenResult As Terminart()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSTextbausteineRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetLSTextbausteine; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSTextbausteine", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSTextbausteineRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSTextbausteineRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSTextbausteineResponse
        ''' <summary>
        ''' The element and GetLSTextbausteineResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSTextbausteineResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSTextbausteineResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSTextbausteineResponseBody
        ''' <summary>
        ''' An empty result element gives a zero-length Textbaustein array, and a nil one gives
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSTextbausteineResult As Textbaustein()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSUeberstundenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetLSUeberstunden&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSUeberstunden", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSUeberstundenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSUeberstundenRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;GetLSUeberstunden&gt;; the element
        ''' takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSUeberstundenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetLSUeberstundenResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSUeberstundenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSUeberstundenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSUeberstundenResponseBody
        ''' <summary>
        ''' Items keep the reply's order, so index 0 is the first UeberStunden the service sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSUeberstundenResult As UeberStunden()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSVorlagenRequest
        ''' <summary>
        ''' Only the Name GetLSVorlagen reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSVorlagen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSVorlagenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSVorlagenRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSVorlagenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetLSVorlagenResponse&gt; surfaces as an exception from
        ''' the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSVorlagenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSVorlagenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSVorlagenResponseBody
        ''' <summary>
        ''' &lt;GetLSVorlagenResult&gt; is read into this Vorlage array; an absent element leaves it
        ''' Nothing, so check it before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSVorlagenResult As Vorlage()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSWochenAbweichungenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetLSWochenAbweichungen&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSWochenAbweichungen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSWochenAbweichungenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSWochenAbweichungenRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSWochenAbweichungenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetLSWochenAbweichungenResponse is the
        ''' reply body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSWochenAbweichungenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSWochenAbweichungenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSWochenAbweichungenResponseBody
        ''' <summary>
        ''' The element name comes from the field, so GetLSWochenAbweichungenResult must keep this
        ''' spelling to match the WochenAbweichung list in the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSWochenAbweichungenResult As WochenAbweichung()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSExportZeitenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetLSExportZeiten; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSExportZeiten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSExportZeitenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSExportZeitenRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSExportZeitenResponse
        ''' <summary>
        ''' The element and GetLSExportZeitenResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSExportZeitenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSExportZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSExportZeitenResponseBody
        ''' <summary>
        ''' An empty result element gives a zero-length ZeitE array, and a nil one gives Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSExportZeitenResult As ZeitE()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportZeitenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;GetLSImportZeiten&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportZeiten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportZeitenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportZeitenRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;GetLSImportZeiten&gt;; the element
        ''' takes the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSImportZeitenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;GetLSImportZeitenResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSImportZeitenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSImportZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSImportZeitenResponseBody
        ''' <summary>
        ''' Items keep the reply's order, so index 0 is the first ZeitI the service sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSImportZeitenResult As ZeitI()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSZulagenRequest
        ''' <summary>
        ''' Only the Name GetLSZulagen reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSZulagen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSZulagenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSZulagenRequestBody
        ''' <summary>
        ''' Login is a data contract in the same namespace, so its members are nested inside
        ''' &lt;log&gt;.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSZulagenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;GetLSZulagenResponse&gt; surfaces as an exception from
        ''' the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSZulagenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSZulagenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSZulagenResponseBody
        ''' <summary>
        ''' &lt;GetLSZulagenResult&gt; is read into this Zulage array; an absent element leaves it
        ''' Nothing, so check it before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSZulagenResult As Zulage()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAdminRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;GetLSAdmin&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAdmin", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAdminRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAdminRequestBody
        ''' <summary>
        ''' A log left as Nothing is still sent, as a nil element, because EmitDefaultValue defaults
        ''' to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetLSAdminResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element GetLSAdminResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLSAdminResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetLSAdminResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetLSAdminResponseBody
        ''' <summary>
        ''' This is a single Benutzer rather than the Benutzer array of GetLSBenutzerResult, and a
        ''' missing element leaves it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetLSAdminResult As Benutzer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAdressgruppenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of GetAdressgruppen; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAdressgruppen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetAdressgruppenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetAdressgruppenRequestBody
        ''' <summary>
        ''' Without DataMember this public field would be skipped, because DataContract types
        ''' serialize only marked members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class GetAdressgruppenResponse
        ''' <summary>
        ''' The element and GetAdressgruppenResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAdressgruppenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As GetAdressgruppenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class GetAdressgruppenResponseBody
        ''' <summary>
        ''' RAAdressgruppe is a data contract in the service namespace, so each item's members
        ''' resolve there; an absent element leaves the array Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public GetAdressgruppenResult As RAAdressgruppe()
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKundenDatenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;UpdateKundenDaten&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKundenDaten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateKundenDatenRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class UpdateKundenDatenRequestBody
        ''' <summary>
        ''' &lt;aw&gt; is written first. It has the same Anwdaten type that GetKundenDaten returns,
        ''' so a fetched record can be passed back in.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public aw As Anwdaten
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKundenDatenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;UpdateKundenDatenResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKundenDatenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateKundenDatenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class UpdateKundenDatenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateLSBenutzerPWRequest
        ''' <summary>
        ''' Only the Name UpdateLSBenutzerPW reaches the wire, not the field name Body; changing
        ''' Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateLSBenutzerPW", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateLSBenutzerPWRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateLSBenutzerPWResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;UpdateLSBenutzerPWResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateLSBenutzerPWResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateLSBenutzerPWResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class UpdateLSBenutzerPWResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKundeRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;UpdateKunde&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKunde", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateKundeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKundeResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element UpdateKundeResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKundeResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateKundeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class UpdateKundeResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateLSProfileRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of UpdateLSProfile; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateLSProfile", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateLSProfileRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateLSProfileResponse
        ''' <summary>
        ''' The element and UpdateLSProfileResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateLSProfileResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateLSProfileResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class UpdateLSProfileResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateProfilRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;UpdateProfil&gt; is the root of the SOAP body,
        ''' and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateProfil", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateProfilRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateProfilResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;UpdateProfilResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateProfilResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateProfilResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class UpdateProfilResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateBenutzerRequest
        ''' <summary>
        ''' Only the Name UpdateBenutzer reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateBenutzer", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateBenutzerRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateBenutzerResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;UpdateBenutzerResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateBenutzerResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class UpdateBenutzerResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateEinstellungenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;UpdateEinstellungen&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateEinstellungen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateEinstellungenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateEinstellungenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element UpdateEinstellungenResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateEinstellungenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateEinstellungenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class UpdateEinstellungenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateNotizRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of UpdateNotiz; with a single part it orders
        ''' nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateNotiz", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateNotizRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateNotizResponse
        ''' <summary>
        ''' The element and UpdateNotizResponseBody use one namespace, so the body's children sit in
        ''' the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateNotizResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateNotizResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class UpdateNotizResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateHistorieRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;UpdateHistorie&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateHistorie", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateHistorieRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateHistorieResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;UpdateHistorieResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateHistorieResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateHistorieResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class UpdateHistorieResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateLSBenutzerRequest
        ''' <summary>
        ''' Only the Name UpdateLSBenutzer reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateLSBenutzer", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateLSBenutzerRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateLSBenutzerResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;UpdateLSBenutzerResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateLSBenutzerResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateLSBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class UpdateLSBenutzerResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAdressgruppeRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;UpdateAdressgruppe&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAdressgruppe", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateAdressgruppeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateAdressgruppeResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element UpdateAdressgruppeResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAdressgruppeResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateAdressgruppeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class UpdateAdressgruppeResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKundenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of UpdateKunden; with a single part it orders
        ''' nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKunden", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateKundenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class UpdateKundenResponse
        ''' <summary>
        ''' The element and UpdateKundenResponseBody use one namespace, so the body's children sit
        ''' in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateKundenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As UpdateKundenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class UpdateKundenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertUpdateHistorieRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertUpdateHistorie&gt; is the root of the
        ''' SOAP body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertUpdateHistorie", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertUpdateHistorieRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertUpdateHistorieResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;InsertUpdateHistorieResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertUpdateHistorieResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertUpdateHistorieResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertUpdateHistorieResponseBody
        ''' <summary>
        ''' This result is an Integer, so a reply without the element leaves the default 0 instead
        ''' of Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertUpdateHistorieResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKundeRequest
        ''' <summary>
        ''' Only the Name InsertKunde reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKunde", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertKundeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertKundeResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;InsertKundeResponse&gt; surfaces as an exception from
        ''' the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertKundeResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertKundeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertKundeResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSBenutzerDataRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;InsertLSBenutzerData&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSBenutzerData", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSBenutzerDataRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSBenutzerDataResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element InsertLSBenutzerDataResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSBenutzerDataResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSBenutzerDataResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSBenutzerDataResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertBenutzerRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of InsertBenutzer; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertBenutzer", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertBenutzerRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertBenutzerResponse
        ''' <summary>
        ''' The element and InsertBenutzerResponseBody use one namespace, so the body's children sit
        ''' in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertBenutzerResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertBenutzerResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertProfilRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertProfil&gt; is the root of the SOAP body,
        ''' and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertProfil", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertProfilRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertProfilResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;InsertProfilResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertProfilResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertProfilResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertProfilResponseBody
        ''' <summary>
        ''' This result is an Integer, like InsertUpdateHistorieResult, so a reply without the
        ''' element leaves 0 rather than Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public InsertProfilResult As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertNotizRequest
        ''' <summary>
        ''' Only the Name InsertNotiz reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertNotiz", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertNotizRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertNotizResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;InsertNotizResponse&gt; surfaces as an exception from
        ''' the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertNotizResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertNotizResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertNotizResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAdressgruppeRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;InsertAdressgruppe&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAdressgruppe", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertAdressgruppeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertAdressgruppeResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element InsertAdressgruppeResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertAdressgruppeResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertAdressgruppeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertAdressgruppeResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAdressenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of InsertLSAdressen; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAdressen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAdressenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAdressenResponse
        ''' <summary>
        ''' The element and InsertLSAdressenResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAdressenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAdressenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSAdressenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAdressgruppenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertLSAdressgruppen&gt; is the root of the
        ''' SOAP body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAdressgruppen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAdressgruppenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAdressgruppenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;InsertLSAdressgruppenResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAdressgruppenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAdressgruppenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSAdressgruppenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAnfahrtenRequest
        ''' <summary>
        ''' Only the Name InsertLSAnfahrten reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAnfahrten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAnfahrtenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAnfahrtenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;InsertLSAnfahrtenResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAnfahrtenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAnfahrtenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSAnfahrtenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSArbeitszeitmodelleRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;InsertLSArbeitszeitmodelle&gt;, and
        ''' its members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSArbeitszeitmodelle", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSArbeitszeitmodelleRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSArbeitszeitmodelleResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element InsertLSArbeitszeitmodelleResponse is the
        ''' reply body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSArbeitszeitmodelleResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSArbeitszeitmodelleResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSArbeitszeitmodelleResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSArtikelRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of InsertLSArtikel; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSArtikel", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSArtikelRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSArtikelResponse
        ''' <summary>
        ''' The element and InsertLSArtikelResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSArtikelResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSArtikelResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSArtikelResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAuftragsartikelRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertLSAuftragsartikel&gt; is the root of the
        ''' SOAP body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAuftragsartikel", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAuftragsartikelRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAuftragsartikelResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;InsertLSAuftragsartikelResponse&gt;;
        ''' XML names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAuftragsartikelResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAuftragsartikelResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSAuftragsartikelResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAufgabenRequest
        ''' <summary>
        ''' Only the Name InsertLSAufgaben reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAufgaben", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAufgabenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAufgabenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;InsertLSAufgabenResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAufgabenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAufgabenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSAufgabenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAuftraegeRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;InsertLSAuftraege&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAuftraege", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAuftraegeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAuftraegeResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element InsertLSAuftraegeResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAuftraegeResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAuftraegeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSAuftraegeResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAusloesenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of InsertLSAusloesen; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAusloesen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAusloesenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSAusloesenResponse
        ''' <summary>
        ''' The element and InsertLSAusloesenResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSAusloesenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSAusloesenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSAusloesenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportAZMRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertLSImportAZM&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportAZM", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportAZMRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportAZMResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;InsertLSImportAZMResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportAZMResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportAZMResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSImportAZMResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSBenutzerRequest
        ''' <summary>
        ''' Only the Name InsertLSBenutzer reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSBenutzer", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSBenutzerRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSBenutzerResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;InsertLSBenutzerResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSBenutzerResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSBenutzerResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSBSDatenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;InsertLSBSDaten&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSBSDaten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSBSDatenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSBSDatenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element InsertLSBSDatenResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSBSDatenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSBSDatenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSBSDatenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSChecklisteRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of InsertLSCheckliste; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSCheckliste", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSChecklisteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSChecklisteResponse
        ''' <summary>
        ''' The element and InsertLSChecklisteResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSChecklisteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSChecklisteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSChecklisteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSChecklistenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertLSChecklisten&gt; is the root of the
        ''' SOAP body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSChecklisten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSChecklistenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSChecklistenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;InsertLSChecklistenResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSChecklistenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSChecklistenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSChecklistenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSDayRequest
        ''' <summary>
        ''' Only the Name InsertLSDay reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSDay", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSDayRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSDayResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;InsertLSDayResponse&gt; surfaces as an exception from
        ''' the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSDayResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSDayResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSDayResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSEinstellungenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;InsertLSEinstellungen&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSEinstellungen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSEinstellungenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSEinstellungenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element InsertLSEinstellungenResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSEinstellungenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSEinstellungenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSEinstellungenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSFahrtkostenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of InsertLSFahrtkosten; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSFahrtkosten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSFahrtkostenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSFahrtkostenResponse
        ''' <summary>
        ''' The element and InsertLSFahrtkostenResponseBody use one namespace, so the body's
        ''' children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSFahrtkostenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSFahrtkostenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSFahrtkostenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSFeiertageRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertLSFeiertage&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSFeiertage", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSFeiertageRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSFeiertageResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;InsertLSFeiertageResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSFeiertageResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSFeiertageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSFeiertageResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSHaendlerRequest
        ''' <summary>
        ''' Only the Name InsertLSHaendler reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSHaendler", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSHaendlerRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSHaendlerResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;InsertLSHaendlerResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSHaendlerResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSHaendlerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSHaendlerResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportierteArbeitszeitenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside
        ''' &lt;InsertLSImportierteArbeitszeiten&gt;, and its members become child elements in the
        ''' same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportierteArbeitszeiten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportierteArbeitszeitenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportierteArbeitszeitenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element InsertLSImportierteArbeitszeitenResponse
        ''' is the reply body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportierteArbeitszeitenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportierteArbeitszeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSImportierteArbeitszeitenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportWARequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of InsertLSImportWA; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportWA", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportWARequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportWAResponse
        ''' <summary>
        ''' The element and InsertLSImportWAResponseBody use one namespace, so the body's children
        ''' sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportWAResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportWAResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSImportWAResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportTARequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertLSImportTA&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportTA", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportTARequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportTAResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;InsertLSImportTAResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportTAResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportTAResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSImportTAResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSKFZRequest
        ''' <summary>
        ''' Only the Name InsertLSKFZ reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSKFZ", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSKFZRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSKFZResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;InsertLSKFZResponse&gt; surfaces as an exception from
        ''' the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSKFZResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSKFZResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSKFZResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSKontakteRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;InsertLSKontakte&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSKontakte", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSKontakteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSKontakteResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element InsertLSKontakteResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSKontakteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSKontakteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSKontakteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSKostenstellenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of InsertLSKostenstellen; with a single part
        ''' it orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSKostenstellen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSKostenstellenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSKostenstellenResponse
        ''' <summary>
        ''' The element and InsertLSKostenstellenResponseBody use one namespace, so the body's
        ''' children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSKostenstellenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSKostenstellenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSKostenstellenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportKostenstelleRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertLSImportKostenstelle&gt; is the root of
        ''' the SOAP body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportKostenstelle", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportKostenstelleRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportKostenstelleResponse
        ''' <summary>
        ''' The reply is read only if its body element is
        ''' &lt;InsertLSImportKostenstelleResponse&gt;; XML names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportKostenstelleResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportKostenstelleResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSImportKostenstelleResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSKundenRequest
        ''' <summary>
        ''' Only the Name InsertLSKunden reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSKunden", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSKundenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSKundenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;InsertLSKundenResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSKundenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSKundenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSKundenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSMaschinenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;InsertLSMaschinen&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSMaschinen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSMaschinenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSMaschinenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element InsertLSMaschinenResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSMaschinenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSMaschinenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSMaschinenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSMessprotokolleRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of InsertLSMessprotokolle; with a single part
        ''' it orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSMessprotokolle", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSMessprotokolleRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSMessprotokolleResponse
        ''' <summary>
        ''' The element and InsertLSMessprotokolleResponseBody use one namespace, so the body's
        ''' children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSMessprotokolleResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSMessprotokolleResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSMessprotokolleResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSMesswerteRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertLSMesswerte&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSMesswerte", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSMesswerteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSMesswerteResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;InsertLSMesswerteResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSMesswerteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSMesswerteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSMesswerteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSMGWSRequest
        ''' <summary>
        ''' Only the Name InsertLSMGWS reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSMGWS", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSMGWSRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSMGWSResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;InsertLSMGWSResponse&gt; surfaces as an exception from
        ''' the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSMGWSResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSMGWSResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSMGWSResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSMobileGeraeteRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;InsertLSMobileGeraete&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSMobileGeraete", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSMobileGeraeteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSMobileGeraeteResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element InsertLSMobileGeraeteResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSMobileGeraeteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSMobileGeraeteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSMobileGeraeteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSMonateRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of InsertLSMonate; with a single part it
        ''' orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSMonate", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSMonateRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSMonateResponse
        ''' <summary>
        ''' The element and InsertLSMonateResponseBody use one namespace, so the body's children sit
        ''' in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSMonateResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSMonateResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSMonateResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportPersonalRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertLSImportPersonal&gt; is the root of the
        ''' SOAP body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportPersonal", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportPersonalRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportPersonalResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;InsertLSImportPersonalResponse&gt;;
        ''' XML names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportPersonalResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportPersonalResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSImportPersonalResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSProfileRequest
        ''' <summary>
        ''' Only the Name InsertLSProfile reaches the wire, not the field name Body; changing Name
        ''' or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSProfile", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSProfileRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSProfileResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;InsertLSProfileResponse&gt; surfaces as an exception
        ''' from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSProfileResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSProfileResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSProfileResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSProjekteRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;InsertLSProjekte&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSProjekte", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSProjekteRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSProjekteResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element InsertLSProjekteResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSProjekteResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSProjekteResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSProjekteResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSTageRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of InsertLSTage; with a single part it orders
        ''' nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSTage", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSTageRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSTageResponse
        ''' <summary>
        ''' The element and InsertLSTageResponseBody use one namespace, so the body's children sit
        ''' in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSTageResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSTageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSTageResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSTagesAbweichungenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertLSTagesAbweichungen&gt; is the root of
        ''' the SOAP body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSTagesAbweichungen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSTagesAbweichungenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSTagesAbweichungenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;InsertLSTagesAbweichungenResponse&gt;;
        ''' XML names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSTagesAbweichungenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSTagesAbweichungenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSTagesAbweichungenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSTerminartenRequest
        ''' <summary>
        ''' Only the Name InsertLSTerminarten reaches the wire, not the field name Body; changing
        ''' Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSTerminarten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSTerminartenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSTerminartenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;InsertLSTerminartenResponse&gt; surfaces as an
        ''' exception from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSTerminartenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSTerminartenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSTerminartenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSTextbausteineRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;InsertLSTextbausteine&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSTextbausteine", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSTextbausteineRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSTextbausteineResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element InsertLSTextbausteineResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSTextbausteineResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSTextbausteineResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSTextbausteineResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSUeberstundenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of InsertLSUeberstunden; with a single part
        ''' it orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSUeberstunden", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSUeberstundenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSUeberstundenResponse
        ''' <summary>
        ''' The element and InsertLSUeberstundenResponseBody use one namespace, so the body's
        ''' children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSUeberstundenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSUeberstundenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSUeberstundenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSVorlagenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertLSVorlagen&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSVorlagen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSVorlagenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSVorlagenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;InsertLSVorlagenResponse&gt;; XML
        ''' names compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSVorlagenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSVorlagenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSVorlagenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSWochenAbweichungenRequest
        ''' <summary>
        ''' Only the Name InsertLSWochenAbweichungen reaches the wire, not the field name Body;
        ''' changing Name or Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSWochenAbweichungen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSWochenAbweichungenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSWochenAbweichungenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;InsertLSWochenAbweichungenResponse&gt; surfaces as an
        ''' exception from the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSWochenAbweichungenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSWochenAbweichungenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSWochenAbweichungenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSExportZeitenRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;InsertLSExportZeiten&gt;, and its
        ''' members become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSExportZeiten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSExportZeitenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSExportZeitenResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element InsertLSExportZeitenResponse is the reply
        ''' body itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSExportZeitenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSExportZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSExportZeitenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportZeitenRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of InsertLSImportZeiten; with a single part
        ''' it orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportZeiten", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportZeitenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSImportZeitenResponse
        ''' <summary>
        ''' The element and InsertLSImportZeitenResponseBody use one namespace, so the body's
        ''' children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSImportZeitenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSImportZeitenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSImportZeitenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSZulagenRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;InsertLSZulagen&gt; is the root of the SOAP
        ''' body, and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSZulagen", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSZulagenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class InsertLSZulagenResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;InsertLSZulagenResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertLSZulagenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As InsertLSZulagenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class InsertLSZulagenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKundenRequest
        ''' <summary>
        ''' Only the Name DeleteKunden reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKunden", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteKundenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteKundenResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteKundenResponse&gt; surfaces as an exception from
        ''' the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteKundenResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteKundenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteKundenResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteBenutzerRequest
        ''' <summary>
        ''' The data contract serializer writes Body inside &lt;DeleteBenutzer&gt;, and its members
        ''' become child elements in the same namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteBenutzer", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteBenutzerRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteBenutzerResponse
        ''' <summary>
        ''' Because the message is unwrapped, the element DeleteBenutzerResponse is the reply body
        ''' itself and is deserialized straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteBenutzerResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteBenutzerResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteBenutzerResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteUpdateHistorieRequest
        ''' <summary>
        ''' Order:=0 makes Body the first message part of DeleteUpdateHistorie; with a single part
        ''' it orders nothing yet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteUpdateHistorie", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteUpdateHistorieRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteUpdateHistorieResponse
        ''' <summary>
        ''' The element and DeleteUpdateHistorieResponseBody use one namespace, so the body's
        ''' children sit in the same namespace as the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteUpdateHistorieResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteUpdateHistorieResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteUpdateHistorieResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSDataRequest
        ''' <summary>
        ''' IsWrapped False writes no wrapper, so &lt;DeleteLSData&gt; is the root of the SOAP body,
        ''' and the service picks the operation by it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSData", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSDataRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSDataRequestBody
        ''' <summary>
        ''' Order:=0 makes &lt;log&gt; the first child of &lt;DeleteLSData&gt;; the element takes
        ''' the field's name, so renaming log changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> Public log As Login
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteLSDataResponse
        ''' <summary>
        ''' The reply is read only if its body element is &lt;DeleteLSDataResponse&gt;; XML names
        ''' compare exactly, so case matters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteLSDataResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteLSDataResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteLSDataResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteProfilRequest
        ''' <summary>
        ''' Only the Name DeleteProfil reaches the wire, not the field name Body; changing Name or
        ''' Namespace breaks the match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteProfil", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteProfilRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class DeleteProfilResponse
        ''' <summary>
        ''' A SOAP fault sent instead of &lt;DeleteProfilResponse&gt; surfaces as an exception from
        ''' the channel and leaves Body unfilled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteProfilResponse", [Namespace]:="http://www.registration-service.example/Registrierung", Order:=0)>
        Public Body As DeleteProfilResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class DeleteProfilResponseBody
    End Class

End Namespace
