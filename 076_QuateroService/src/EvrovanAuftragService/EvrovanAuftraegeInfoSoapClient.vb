' Wraps a SOAP service contract with three order-related operations, each offered as two
' overloads. The plain overload takes the four values, packs them into a request body, calls the
' message overload through the service interface and returns the result object from the response
' body. The message overload only forwards the whole request to the channel that ClientBase holds.
' No state is kept between calls except that channel, so each call must carry the client, user
' name and password again.
Namespace EvrovanAuftragService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class EvrovanAuftraegeInfoSoapClient
        Inherits System.ServiceModel.ClientBase(Of Quatero.Service.EvrovanAuftragService.EvrovanAuftraegeInfoSoap)
        Implements Quatero.Service.EvrovanAuftragService.EvrovanAuftraegeInfoSoap
        
        ''' <summary>
        ''' Takes the endpoint for this contract from the application configuration, so that
        ''' configuration must supply one before the client is used.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The address given here replaces the one in the named endpoint configuration, while
        ''' binding and behaviours still come from that configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file, because the caller supplies both binding and address
        ''' directly.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' The request and response wrapper types appear in the signature, so this overload is
        ''' hidden from normal IntelliSense listings and callers are steered to the flat overload
        ''' below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAuftraegeCount(ByVal request As Quatero.Service.EvrovanAuftragService.GetAuftraegeCountRequest) As Quatero.Service.EvrovanAuftragService.GetAuftraegeCountResponse Implements Quatero.Service.EvrovanAuftragService.EvrovanAuftraegeInfoSoap.GetAuftraegeCount
            Return MyBase.Channel.GetAuftraegeCount(request)
        End Function
        
        ''' <summary>
        ''' Assembly order matters: Body must exist before any field is set, or the next assignment
        ''' throws a NullReferenceException.
        ''' </summary>
        Public Function GetAuftraegeCount(ByVal EvrovanMandant As String, ByVal BenutzerName As String, ByVal Passwort As String, ByVal Filter As Quatero.Service.EvrovanAuftragService.StatusFilter) As Quatero.Service.EvrovanAuftragService.ResultGetAuftrageCount
            Dim inValue As Quatero.Service.EvrovanAuftragService.GetAuftraegeCountRequest = New Quatero.Service.EvrovanAuftragService.GetAuftraegeCountRequest()
            inValue.Body = New Quatero.Service.EvrovanAuftragService.GetAuftraegeCountRequestBody()
            inValue.Body.EvrovanMandant = EvrovanMandant
            inValue.Body.BenutzerName = BenutzerName
            inValue.Body.Passwort = Passwort
            inValue.Body.Filter = Filter
            ' Going through the interface reaches the message overload above, so every network
            ' call for this operation passes through one place.
            Dim retVal As Quatero.Service.EvrovanAuftragService.GetAuftraegeCountResponse = CType(Me,Quatero.Service.EvrovanAuftragService.EvrovanAuftraegeInfoSoap).GetAuftraegeCount(inValue)
            ' If the service answers with no body, reading Body here throws a
            ' NullReferenceException rather than returning Nothing.
            Return retVal.Body.GetAuftraegeCountResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAuftraege(ByVal request As Quatero.Service.EvrovanAuftragService.GetAuftraegeRequest) As Quatero.Service.EvrovanAuftragService.GetAuftraegeResponse Implements Quatero.Service.EvrovanAuftragService.EvrovanAuftraegeInfoSoap.GetAuftraege
            Return MyBase.Channel.GetAuftraege(request)
        End Function
        
        ''' <summary>
        ''' Same assembly steps as GetAuftraegeCount. The Filter value is passed through unchanged,
        ''' and the result type is ResultGetAuftrage instead of a count.
        ''' </summary>
        Public Function GetAuftraege(ByVal EvrovanMandant As String, ByVal BenutzerName As String, ByVal Passwort As String, ByVal Filter As Quatero.Service.EvrovanAuftragService.StatusFilter) As Quatero.Service.EvrovanAuftragService.ResultGetAuftrage
            Dim inValue As Quatero.Service.EvrovanAuftragService.GetAuftraegeRequest = New Quatero.Service.EvrovanAuftragService.GetAuftraegeRequest()
            inValue.Body = New Quatero.Service.EvrovanAuftragService.GetAuftraegeRequestBody()
            inValue.Body.EvrovanMandant = EvrovanMandant
            inValue.Body.BenutzerName = BenutzerName
            inValue.Body.Passwort = Passwort
            inValue.Body.Filter = Filter
            Dim retVal As Quatero.Service.EvrovanAuftragService.GetAuftraegeResponse = CType(Me,Quatero.Service.EvrovanAuftragService.EvrovanAuftraegeInfoSoap).GetAuftraege(inValue)
            Return retVal.Body.GetAuftraegeResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SetAuftraegeEingegangen(ByVal request As Quatero.Service.EvrovanAuftragService.SetAuftraegeEingegangenRequest) As Quatero.Service.EvrovanAuftragService.SetAuftraegeEingegangenResponse Implements Quatero.Service.EvrovanAuftragService.EvrovanAuftraegeInfoSoap.SetAuftraegeEingegangen
            Return MyBase.Channel.SetAuftraegeEingegangen(request)
        End Function
        
        ''' <summary>
        ''' Unlike the two read operations, this one takes an Integer BisAuftragsID in place of a
        ''' filter and returns only the shared ResultBase.
        ''' </summary>
        Public Function SetAuftraegeEingegangen(ByVal EvrovanMandant As String, ByVal BenutzerName As String, ByVal Passwort As String, ByVal BisAuftragsID As Integer) As Quatero.Service.EvrovanAuftragService.ResultBase
            Dim inValue As Quatero.Service.EvrovanAuftragService.SetAuftraegeEingegangenRequest = New Quatero.Service.EvrovanAuftragService.SetAuftraegeEingegangenRequest()
            inValue.Body = New Quatero.Service.EvrovanAuftragService.SetAuftraegeEingegangenRequestBody()
            inValue.Body.EvrovanMandant = EvrovanMandant
            inValue.Body.BenutzerName = BenutzerName
            inValue.Body.Passwort = Passwort
            inValue.Body.BisAuftragsID = BisAuftragsID
            ' The reply is unpacked only to its result object; any other part of the response
            ' wrapper is discarded.
            Dim retVal As Quatero.Service.EvrovanAuftragService.SetAuftraegeEingegangenResponse = CType(Me,Quatero.Service.EvrovanAuftragService.EvrovanAuftraegeInfoSoap).SetAuftraegeEingegangen(inValue)
            Return retVal.Body.SetAuftraegeEingegangenResult
        End Function
    End Class
    
End Namespace
