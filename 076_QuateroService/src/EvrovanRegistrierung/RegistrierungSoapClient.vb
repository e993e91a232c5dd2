' Wraps a service-model client for the registration SOAP service and exposes four calls that each
' take one Identification: status, information, customer information and customer modules. Each
' call comes as a pair of methods. An explicit interface implementation sends the whole request
' message over the base class channel. A public method builds that request, calls through the
' interface and unwraps the typed result from the response body. The constructors only pass a
' configuration name, an address or a binding on to ClientBase, which creates the channel used by
' every call.
Imports Quatero.WebserviceClient
Imports System.ServiceModel

Namespace EvrovanRegistrierung
''' <summary>
''' Client Object für die Verwendung des Webservices EvrovanRegistrierung zur Registrierung und Modulreservierung in der laufenden Software
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
Public Class RegistrierungSoapClient
    Inherits ServiceModel.ClientBase(Of Quatero.Service.EvrovanRegistrierung.RegistrierungSoap)
    Implements Quatero.Service.EvrovanRegistrierung.RegistrierungSoap

    ''' <summary>
    ''' Takes binding and address from the application configuration, so that configuration must
    ''' hold an endpoint for the RegistrierungSoap contract.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' endpointConfigurationName picks one named endpoint from the configuration when several exist
    ''' for this contract.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub

    ''' <summary>
    ''' The given address replaces the configured one, while binding and behaviours still come from
    ''' the named configuration entry.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    ''' <summary>
    ''' Same as the string overload, but the address is passed as an EndpointAddress object.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    ''' <summary>
    ''' Needs no configuration file at all, because the caller supplies both the binding and the
    ''' address in code.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub

#Region "GetStatus"
    ''' <summary>
    ''' The explicit implementation is hidden from IntelliSense by the Advanced attribute; it
    ''' forwards the message-contract request unchanged to the channel, where service faults and
    ''' communication errors surface as exceptions.
    ''' </summary>
    <ComponentModel.EditorBrowsableAttribute(ComponentModel.EditorBrowsableState.Advanced)> _
    Function EvrovanRegistrierung_RegistrierungSoap_GetStatus(ByVal request As Quatero.Service.EvrovanRegistrierung.GetStatusRequest) As Quatero.Service.EvrovanRegistrierung.GetStatusResponse Implements Quatero.Service.EvrovanRegistrierung.RegistrierungSoap.GetStatus
        Return MyBase.Channel.GetStatus(request)
    End Function

    ''' <summary>
    ''' Callers use this method instead of building message contracts themselves; the round trip
    ''' goes request → interface method above → channel → response body.
    ''' </summary>
    Public Function GetStatus( _
                ByVal nIdentification As Identification _
                ) As ResultGetStatus

        Dim inValue As Quatero.Service.EvrovanRegistrierung.GetStatusRequest = New Quatero.Service.EvrovanRegistrierung.GetStatusRequest()
        ' The body object must exist before nIdentification is set, otherwise the next line would
        ' throw a NullReferenceException.
        inValue.Body = New Quatero.Service.EvrovanRegistrierung.GetStatusRequestBody()
        inValue.Body.nIdentification = nIdentification
        ' The cast is required because the implementing function has a different name and is only
        ' reachable through the interface.
        Dim retVal As Quatero.Service.EvrovanRegistrierung.GetStatusResponse = CType(Me, Quatero.Service.EvrovanRegistrierung.RegistrierungSoap).GetStatus(inValue)
        ' Returns only the result part of the response; the message wrapper is dropped.
        Return retVal.Body.GetStatusResult
    End Function
#End Region

#Region "GetInformation"
    ''' <summary>
    ''' Forwards the information request to the channel unchanged, like GetStatus does.
    ''' </summary>
    <ComponentModel.EditorBrowsableAttribute(ComponentModel.EditorBrowsableState.Advanced)> _
    Function EvrovanRegistrierung_RegistrierungSoap_GetInformation(ByVal request As Quatero.Service.EvrovanRegistrierung.GetInformationRequest) As Quatero.Service.EvrovanRegistrierung.GetInformationResponse Implements Quatero.Service.EvrovanRegistrierung.RegistrierungSoap.GetInformation
        Return MyBase.Channel.GetInformation(request)
    End Function

    ''' <summary>
    ''' Follows the same wrap, call and unwrap sequence as GetStatus, but uses the information
    ''' message types.
    ''' </summary>
    Public Function GetInformation( _
                ByVal nIdentification As Identification _
                ) As ResultGetInformation

        Dim inValue As Quatero.Service.EvrovanRegistrierung.GetInformationRequest = New Quatero.Service.EvrovanRegistrierung.GetInformationRequest()
        inValue.Body = New Quatero.Service.EvrovanRegistrierung.GetInformationRequestBody()
        inValue.Body.nIdentification = nIdentification
        Dim retVal As Quatero.Service.EvrovanRegistrierung.GetInformationResponse = CType(Me, Quatero.Service.EvrovanRegistrierung.RegistrierungSoap).GetInformation(inValue)
        Return retVal.Body.GetInformationResult
    End Function
#End Region

#Region "GetKundenInformation"
    ''' <summary>
    ''' Forwards the customer information request to the channel unchanged.
    ''' </summary>
    <ComponentModel.EditorBrowsableAttribute(ComponentModel.EditorBrowsableState.Advanced)> _
    Function EvrovanRegistrierung_RegistrierungSoap_GetKundenInformation(ByVal request As Quatero.Service.EvrovanRegistrierung.GetKundenInformationRequest) As Quatero.Service.EvrovanRegistrierung.GetKundenInformationResponse Implements Quatero.Service.EvrovanRegistrierung.RegistrierungSoap.GetKundenInformation
        Return MyBase.Channel.GetKundenInformation(request)
    End Function

    ''' <summary>
    ''' Wraps the identification, calls through the interface and returns the customer information
    ''' result from the response body.
    ''' </summary>
    Public Function GetKundenInformation( _
                ByVal nIdentification As Identification _
                ) As ResultGetKundenInformation

        Dim inValue As Quatero.Service.EvrovanRegistrierung.GetKundenInformationRequest = New Quatero.Service.EvrovanRegistrierung.GetKundenInformationRequest()
        inValue.Body = New Quatero.Service.EvrovanRegistrierung.GetKundenInformationRequestBody()
        inValue.Body.nIdentification = nIdentification
        Dim retVal As Quatero.Service.EvrovanRegistrierung.GetKundenInformationResponse = CType(Me, Quatero.Service.EvrovanRegistrierung.RegistrierungSoap).GetKundenInformation(inValue)
        Return retVal.Body.GetKundenInformationResult
    End Function
#End Region

#Region "GetKundenModule"
    ''' <summary>
    ''' Forwards the customer modules request to the channel unchanged.
    ''' </summary>
    <ComponentModel.EditorBrowsableAttribute(ComponentModel.EditorBrowsableState.Advanced)> _
    Function EvrovanRegistrierung_RegistrierungSoap_GetKundenModule(ByVal request As Quatero.Service.EvrovanRegistrierung.GetKundenModuleRequest) As Quatero.Service.EvrovanRegistrierung.GetKundenModuleResponse Implements Quatero.Service.EvrovanRegistrierung.RegistrierungSoap.GetKundenModule
        Return MyBase.Channel.GetKundenModule(request)
    End Function

    ''' <summary>
    ''' Wraps the identification, calls through the interface and returns the customer modules
    ''' result from the response body.
    ''' </summary>
    Public Function GetKundenModule( _
                ByVal nIdentification As Identification _
                ) As ResultGetKundenModule

        Dim inValue As Quatero.Service.EvrovanRegistrierung.GetKundenModuleRequest = New Quatero.Service.EvrovanRegistrierung.GetKundenModuleRequest()
        inValue.Body = New Quatero.Service.EvrovanRegistrierung.GetKundenModuleRequestBody()
        inValue.Body.nIdentification = nIdentification
        Dim retVal As Quatero.Service.EvrovanRegistrierung.GetKundenModuleResponse = CType(Me, Quatero.Service.EvrovanRegistrierung.RegistrierungSoap).GetKundenModule(inValue)
        Return retVal.Body.GetKundenModuleResult
    End Function
#End Region

End Class
End Namespace
