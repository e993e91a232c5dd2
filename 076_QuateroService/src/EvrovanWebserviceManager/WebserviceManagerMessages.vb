' Holds the messages of the web-service manager's two calls, GetWebServiceInformation and
' GetWebServiceOnlineUmstellung. Both requests carry only the installation's Identification, and
' each response holds one result object read from an element named after the call plus Response.
Namespace EvrovanWebserviceManager

    ''' <summary>
    ''' Unwrapped: the body member's element is the top element of the SOAP body, so its name and
    ''' namespace must match the service exactly.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetWebServiceInformationRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetWebServiceInformation", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetWebServiceInformationRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>
    Public Class GetWebServiceInformationRequestBody
        ''' <summary>
        ''' Member name nIdentification is the element name; a Nothing identification is omitted,
        ''' not sent empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public nIdentification As Identification
    End Class

    ''' <summary>
    ''' The response is unwrapped too, read from the element with Response appended.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetWebServiceInformationResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetWebServiceInformationResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetWebServiceInformationResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>
    Public Class GetWebServiceInformationResponseBody
        ''' <summary>
        ''' Nothing when the reply carries no result element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public GetWebServiceInformationResult As ResultWebServiceInformation
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetWebServiceOnlineUmstellungRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetWebServiceOnlineUmstellung", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetWebServiceOnlineUmstellungRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>
    Public Class GetWebServiceOnlineUmstellungRequestBody
        ''' <summary>
        ''' Same request shape as the information call; only the element name differs.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public nIdentification As Identification
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetWebServiceOnlineUmstellungResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetWebServiceOnlineUmstellungResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetWebServiceOnlineUmstellungResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>
    Public Class GetWebServiceOnlineUmstellungResponseBody
        ''' <summary>
        ''' Left Nothing when the reply carries no result element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public GetWebServiceOnlineUmstellungResult As ResultWebServiceOnlineUmstellung
    End Class

End Namespace
