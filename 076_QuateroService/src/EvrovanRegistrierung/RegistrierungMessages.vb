' Carries the four registration operations: status, information, customer information and customer
' modules. Every request has the same shape, one Identification in member nIdentification, and
' every response holds one result object of the operation's own type. A request object goes to the
' client, whose Body is written as the body element named after the operation; the answer is read
' from the element with Response appended into the matching result field.
Namespace EvrovanRegistrierung

    ''' <summary>
    ''' The module streams of ResultGetKundenModule: a list of untyped items, each a byte array.
    ''' </summary>
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfAnyType", [Namespace]:="http://quatero.de/", ItemName:="anyType")>
    Public Class ArrayOfAnyType
        Inherits System.Collections.Generic.List(Of Object)
    End Class

    ''' <summary>
    ''' No wrapper element is added, so the GetStatus element below becomes the top element of the
    ''' SOAP body.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetStatusRequest
        ''' <summary>
        ''' Name and namespace together must match the element the service expects for this request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetStatus", [Namespace]:="http://registration.example/", Order:=0)>
        Public Body As GetStatusRequestBody
    End Class

    ''' <summary>
    ''' The body type's data contract namespace is the same as the element's, so its members are
    ''' written in that namespace too.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://registration.example/")>
    Public Class GetStatusRequestBody
        ''' <summary>
        ''' The member name nIdentification is the XML element name. With EmitDefaultValue False a
        ''' Nothing identification is left out of the message altogether rather than sent empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public nIdentification As Identification
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetStatusResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetStatusResponse", [Namespace]:="http://registration.example/", Order:=0)>
        Public Body As GetStatusResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://registration.example/")>
    Public Class GetStatusResponseBody
        ''' <summary>
        ''' A reply without a GetStatusResult element leaves this field Nothing, so it is checked
        ''' before use.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public GetStatusResult As ResultGetStatus
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetInformationRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInformation", [Namespace]:="http://registration.example/", Order:=0)>
        Public Body As GetInformationRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://registration.example/")>
    Public Class GetInformationRequestBody
        ''' <summary>
        ''' Only the element name differs from the status request body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public nIdentification As Identification
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetInformationResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInformationResponse", [Namespace]:="http://registration.example/", Order:=0)>
        Public Body As GetInformationResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://registration.example/")>
    Public Class GetInformationResponseBody
        ''' <summary>
        ''' Nothing when the reply carries no result element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public GetInformationResult As ResultGetInformation
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetKundenInformationRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenInformation", [Namespace]:="http://registration.example/", Order:=0)>
        Public Body As GetKundenInformationRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://registration.example/")>
    Public Class GetKundenInformationRequestBody
        ''' <summary>
        ''' Again only an Identification; a Nothing value is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public nIdentification As Identification
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetKundenInformationResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenInformationResponse", [Namespace]:="http://registration.example/", Order:=0)>
        Public Body As GetKundenInformationResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://registration.example/")>
    Public Class GetKundenInformationResponseBody
        ''' <summary>
        ''' Nothing when the reply has no result element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public GetKundenInformationResult As ResultGetKundenInformation
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetKundenModuleRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenModule", [Namespace]:="http://registration.example/", Order:=0)>
        Public Body As GetKundenModuleRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://registration.example/")>
    Public Class GetKundenModuleRequestBody
        ''' <summary>
        ''' Identical body shape to the other three requests.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public nIdentification As Identification
    End Class

    ''' <summary>
    ''' Response messages also stay unwrapped; the element name is the operation name plus Response.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetKundenModuleResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetKundenModuleResponse", [Namespace]:="http://registration.example/", Order:=0)>
        Public Body As GetKundenModuleResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://registration.example/")>
    Public Class GetKundenModuleResponseBody
        ''' <summary>
        ''' Nothing when the reply has no result element; each response field follows the same rule.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public GetKundenModuleResult As ResultGetKundenModule
    End Class

End Namespace
