' Declares the client side of the order service: three operations and the message classes that
' carry them. A call hands a request object to the operation; WCF writes its Body member as the
' SOAP body element named after the operation, and reads the reply from the element named after
' the operation plus Response. Each response body holds a single result object, which is Nothing
' when the service leaves its element out. Both enums travel as member names, so a value must be
' one of their declared members.
Namespace EvrovanAuftragService

    ''' <summary>
    ''' Contract of the order web service as the client calls it: the order count, the order list and
    ''' the receipt confirmation. Each operation takes and returns an unwrapped message whose body
    ''' element is the operation's wrapper.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute([Namespace]:="http://quatero.de/", ConfigurationName:="EvrovanAuftragService.EvrovanAuftraegeInfoSoap")>
    Public Interface EvrovanAuftraegeInfoSoap

        ''' <summary>
        ''' The Action string is sent as the SOAP action, which the service uses to pick the
        ''' operation, so it must match the service's value exactly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://quatero.de/GetAuftraegeCount", ReplyAction:="*")>
        Function GetAuftraegeCount(ByVal request As GetAuftraegeCountRequest) As GetAuftraegeCountResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://quatero.de/GetAuftraege", ReplyAction:="*")>
        Function GetAuftraege(ByVal request As GetAuftraegeRequest) As GetAuftraegeResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://quatero.de/SetAuftraegeEingegangen", ReplyAction:="*")>
        Function SetAuftraegeEingegangen(ByVal request As SetAuftraegeEingegangenRequest) As SetAuftraegeEingegangenResponse
    End Interface

    ''' <summary>Which orders a query covers, sent by name.</summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="StatusFilter", [Namespace]:="http://quatero.de/")>
    Public Enum StatusFilter
        ''' <summary>
        ''' Only members marked EnumMember can be serialized, so casting any number other than 0 to
        ''' this enum makes the send fail.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>
        Erstellt = 0
    End Enum

    ''' <summary>The state of one order, sent by name.</summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="StatusOption", [Namespace]:="http://quatero.de/")>
    Public Enum StatusOption
        ''' <summary>
        ''' The same rule holds here: 0 is the only value that can be written or read.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>
        Erstellt = 0
    End Enum

    ''' <summary>
    ''' IsWrapped False adds no wrapper element of its own, so the Body member's element is the top
    ''' element of the SOAP body.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetAuftraegeCountRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAuftraegeCount", [Namespace]:="http://quatero.de/", Order:=0)>
        Public Body As GetAuftraegeCountRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetAuftraegeCountResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAuftraegeCountResponse", [Namespace]:="http://quatero.de/", Order:=0)>
        Public Body As GetAuftraegeCountResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://quatero.de/")>
    Public Class GetAuftraegeCountResponseBody
        ''' <summary>
        ''' EmitDefaultValue False omits the element when the result is Nothing; on reading, a
        ''' missing element leaves the field Nothing, so callers check it before use.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public GetAuftraegeCountResult As ResultGetAuftrageCount
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetAuftraegeRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAuftraege", [Namespace]:="http://quatero.de/", Order:=0)>
        Public Body As GetAuftraegeRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetAuftraegeResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAuftraegeResponse", [Namespace]:="http://quatero.de/", Order:=0)>
        Public Body As GetAuftraegeResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://quatero.de/")>
    Public Class GetAuftraegeResponseBody
        ''' <summary>
        ''' Read like the count result: Nothing when the reply carries no result element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public GetAuftraegeResult As ResultGetAuftrage
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class SetAuftraegeEingegangenRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SetAuftraegeEingegangen", [Namespace]:="http://quatero.de/", Order:=0)>
        Public Body As SetAuftraegeEingegangenRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class SetAuftraegeEingegangenResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SetAuftraegeEingegangenResponse", [Namespace]:="http://quatero.de/", Order:=0)>
        Public Body As SetAuftraegeEingegangenResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://quatero.de/")>
    Public Class SetAuftraegeEingegangenResponseBody
        ''' <summary>
        ''' Same here; a reply without a result leaves this field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public SetAuftraegeEingegangenResult As ResultBase
    End Class

End Namespace
