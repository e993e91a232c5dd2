Option Strict On
Option Explicit On


Namespace EvrovanWebserviceManager
    
    ''' <summary>
    ''' Each member's number is set explicitly, and Undefiniert = 0 is what an unset field of this
    ''' type holds. Because EnumMember gives no Value, the wire format carries the member names, not
    ''' the numbers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MeldeNummernOption", [Namespace]:="http://tempuri.org/")>  _
    Public Enum MeldeNummernOption
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Undefiniert = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Information = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Warnung = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Serverumstellung = 3
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="EvrovanWebserviceManager.WebserviceManagerSoap")>  _
    Public Interface WebserviceManagerSoap
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetWebServiceInformation", ReplyAction:="*")>  _
        Function GetWebServiceInformation(ByVal request As Quatero.Service.EvrovanWebserviceManager.GetWebServiceInformationRequest) As Quatero.Service.EvrovanWebserviceManager.GetWebServiceInformationResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetWebServiceOnlineUmstellung", ReplyAction:="*")>  _
        Function GetWebServiceOnlineUmstellung(ByVal request As Quatero.Service.EvrovanWebserviceManager.GetWebServiceOnlineUmstellungRequest) As Quatero.Service.EvrovanWebserviceManager.GetWebServiceOnlineUmstellungResponse
    End Interface
    
End Namespace
