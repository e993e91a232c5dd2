' Declares a WCF service contract with two operations, WSCall and CheckVersion, each taking one
' request object and returning one response object. A client proxy built on this interface turns
' each call into a SOAP message, and ConfigurationName selects the matching endpoint entry in the
' configuration.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

Namespace KNVWebserviceV2
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://ws.pcbis.de/", ConfigurationName:="KNVWebserviceV2.KNVWebServicePortType")>  _
    Public Interface KNVWebServicePortType
        
        <System.ServiceModel.OperationContractAttribute(Action:="urn:WSCall", ReplyAction:="*"), System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function WSCall(ByVal request As WSCallRequest) As WSCallResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="urn:CheckVersion", ReplyAction:="*"), System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CheckVersion(ByVal request As CheckVersionRequest) As CheckVersionResponse
    End Interface
    
End Namespace
