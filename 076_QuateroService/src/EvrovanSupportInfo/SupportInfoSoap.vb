Namespace EvrovanSupportInfo

    ''' <summary>
    ''' Contract of the support web service: one operation that takes the support record.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute([Namespace]:="http://quatero.de/", ConfigurationName:="EvrovanSupportInfo.SupportInfoSoap")>
    Public Interface SupportInfoSoap
        <System.ServiceModel.OperationContractAttribute(Action:="http://quatero.de/SendSupportInformation", ReplyAction:="*")>
        Function SendSupportInformation(ByVal request As SendSupportInformationRequest) As SendSupportInformationResponse
    End Interface

End Namespace
