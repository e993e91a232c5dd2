' Declares a WCF service contract with three operations, BugZilla_GetPos, BugZilla_Send and
' BugZilla_SetStatus, each sending one request object and receiving one response object.
' ConfigurationName links a client proxy to its endpoint entry.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

Namespace BELLETRA_TICKETSYSTEM
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BELLETRA_TICKETSYSTEM.BugzillaServiceSoap")>  _
    Public Interface BugzillaServiceSoap
        
        ''' <summary>
        ''' No XmlSerializerFormat attribute is applied here, so these message types go through
        ''' WCF's default serializer, and ReplyAction * accepts any reply action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/BugZilla_GetPos", ReplyAction:="*")>  _
        Function BugZilla_GetPos(ByVal request As BugZilla_GetPosRequest) As BugZilla_GetPosResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/BugZilla_Send", ReplyAction:="*")>  _
        Function BugZilla_Send(ByVal request As BugZilla_SendRequest) As BugZilla_SendResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/BugZilla_SetStatus", ReplyAction:="*")>  _
        Function BugZilla_SetStatus(ByVal request As BugZilla_SetStatusRequest) As BugZilla_SetStatusResponse
    End Interface
    
End Namespace
