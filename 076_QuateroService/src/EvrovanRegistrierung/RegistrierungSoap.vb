' Declares a WCF service contract through which a client channel or generated proxy calls four
' SOAP operations, each taking one request message object and returning one response message
' object. The configuration name ties the contract to an endpoint entry in the application
' configuration, and each operation's Action string identifies the operation to the service.
Option Strict On
Option Explicit On


Namespace EvrovanRegistrierung
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://registration.example/", ConfigurationName:="EvrovanRegistrierung.RegistrierungSoap")>  _
    Public Interface RegistrierungSoap
        
        ''' <summary>
        ''' ReplyAction "*" lets the client accept a reply with any action header, so only the
        ''' request Action string must match what the service expects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://registration.example/GetStatus", ReplyAction:="*")>  _
        Function GetStatus(ByVal request As Quatero.Service.EvrovanRegistrierung.GetStatusRequest) As Quatero.Service.EvrovanRegistrierung.GetStatusResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://registration.example/GetInformation", ReplyAction:="*")>  _
        Function GetInformation(ByVal request As Quatero.Service.EvrovanRegistrierung.GetInformationRequest) As Quatero.Service.EvrovanRegistrierung.GetInformationResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://registration.example/GetKundenInformation", ReplyAction:="*")>  _
        Function GetKundenInformation(ByVal request As Quatero.Service.EvrovanRegistrierung.GetKundenInformationRequest) As Quatero.Service.EvrovanRegistrierung.GetKundenInformationResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://registration.example/GetKundenModule", ReplyAction:="*")>  _
        Function GetKundenModule(ByVal request As Quatero.Service.EvrovanRegistrierung.GetKundenModuleRequest) As Quatero.Service.EvrovanRegistrierung.GetKundenModuleResponse
    End Interface
    
End Namespace
