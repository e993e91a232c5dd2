' Declares the message contracts and client proxy for a SOAP service with two operations, WSCall
' and CheckVersion. WSCall sends a caller-built WSCallRequest unchanged and returns the whole
' wrapped WSCallResponse, whose fifteen body members are each filled from the matching child
' element of the reply. CheckVersion wraps a single string into an unwrapped request and returns
' the single string from the reply. Both public client methods reach the channel through the
' KNVWebServicePortType interface implementations instead of calling themselves.
Imports System.Xml.Serialization
Imports System.ServiceModel


Namespace KNVWebserviceV2
    
    ''' <summary>
    ''' Wrapped reply. The body members are read, in their Order, from inside a wscallResponse
    ''' element in the service namespace. A member whose element is absent stays Nothing.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="wscallResponse", WrapperNamespace:="http://ws.pcbis.de/", IsWrapped:=true)>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class WSCallResponse
        
        ''' <summary>
        ''' The Unqualified form means these child elements carry no namespace, even though the
        ''' wrapper does. Qualifying them would stop the XmlSerializer attributes from matching the
        ''' reply's elements.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public SessionID As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public WSVersion As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public AdditionalInfo As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Suchvorschlag As SuggestResponseType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Suchergebnis As QueryResponseType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Formatauswahl As FormatauswahlResponseType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Daten As ReadResponseType
        
        ''' <summary>
        ''' XmlArray with XmlArrayItem reads this array from an Index container element holding one
        ''' Eintrag element per entry. IsNullable False means Nothing entries are skipped instead of
        ''' being written as nil.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=7),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Eintrag", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Index() As RegisterErgebnis
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public FilterList As GetFilterListResponseType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public MultimediaInfo As GetMultimediaInfoResponseType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public OLAResponse As OLAResponseType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public EBOResponse As EBOResponseType
        
        ''' <summary>
        ''' Unlike Index, XmlElement on an array gives no container element. Each entry is a
        ''' repeated Zusatzergebnis element placed directly inside the wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute("Zusatzergebnis", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Zusatzergebnis() As ZusatzResponseType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=13),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public LogoutAusgefuehrt As String
        
        ''' <summary>
        ''' Nothing unless the reply contains a FehlerMeldung element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=14),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public FehlerMeldung As FehlerMeldungType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns each argument to the member of the same name. The parameters follow the body
        ''' Order 0 to 14.
        ''' </summary>
        Public Sub New(ByVal SessionID As String, ByVal WSVersion As String, ByVal AdditionalInfo As String, ByVal Suchvorschlag As SuggestResponseType, ByVal Suchergebnis As QueryResponseType, ByVal Formatauswahl As FormatauswahlResponseType, ByVal Daten As ReadResponseType, ByVal Index() As RegisterErgebnis, ByVal FilterList As GetFilterListResponseType, ByVal MultimediaInfo As GetMultimediaInfoResponseType, ByVal OLAResponse As OLAResponseType, ByVal EBOResponse As EBOResponseType, ByVal Zusatzergebnis() As ZusatzResponseType, ByVal LogoutAusgefuehrt As String, ByVal FehlerMeldung As FehlerMeldungType)
            MyBase.New
            Me.SessionID = SessionID
            Me.WSVersion = WSVersion
            Me.AdditionalInfo = AdditionalInfo
            Me.Suchvorschlag = Suchvorschlag
            Me.Suchergebnis = Suchergebnis
            Me.Formatauswahl = Formatauswahl
            Me.Daten = Daten
            Me.Index = Index
            Me.FilterList = FilterList
            Me.MultimediaInfo = MultimediaInfo
            Me.OLAResponse = OLAResponse
            Me.EBOResponse = EBOResponse
            Me.Zusatzergebnis = Zusatzergebnis
            Me.LogoutAusgefuehrt = LogoutAusgefuehrt
            Me.FehlerMeldung = FehlerMeldung
        End Sub
    End Class
    
    ''' <summary>
    ''' Unwrapped request, so the body consists only of the checkVersion element in the service
    ''' namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CheckVersionRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=0)>  _
        Public checkVersion As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal checkVersion As String)
            MyBase.New
            Me.checkVersion = checkVersion
        End Sub
        
    End Class
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class CheckVersionResponse
        
        ''' <summary>
        ''' Name fixes the wire element as checkVersionResponse, so the field can carry the suffix 1
        ''' without changing the XML.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="checkVersionResponse", [Namespace]:="http://ws.pcbis.de/", Order:=0)>  _
        Public checkVersionResponse1 As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal checkVersionResponse1 As String)
            MyBase.New
            Me.checkVersionResponse1 = checkVersionResponse1
        End Sub
        
    End Class
    
    ''' <summary>
    ''' Client proxy on ClientBase. Its constructors mirror the ClientBase ones; the parameterless
    ''' constructor reads the single configured endpoint for KNVWebServicePortType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class KNVWebServicePortTypeClient
        Inherits System.ServiceModel.ClientBase(Of KNVWebServicePortType)
        Implements KNVWebServicePortType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Implements the interface member WSCall under a different name, so that the public WSCall
        ''' below, which takes the same parameter type, does not clash with it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function KNVWebserviceV2_KNVWebServicePortType_WSCall(ByVal request As WSCallRequest) As WSCallResponse Implements KNVWebServicePortType.WSCall
            Return MyBase.Channel.WSCall(request)
        End Function
        
        ''' <summary>
        ''' Passes the caller's request object through as is. All request fields must be set before
        ''' the call.
        ''' </summary>
        Public Function WSCall(ByVal req As WSCallRequest) As WSCallResponse
            Dim inValue As WSCallRequest = req
            ' The cast is what makes this call reach the channel. Calling Me.WSCall here would
            ' invoke this same public method again and recurse until the stack overflows.
            Dim retVal As WSCallResponse = CType(Me,KNVWebServicePortType).WSCall(inValue)
            Return retVal
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function KNVWebserviceV2_KNVWebServicePortType_CheckVersion(ByVal request As CheckVersionRequest) As CheckVersionResponse Implements KNVWebServicePortType.CheckVersion
            Return MyBase.Channel.CheckVersion(request)
        End Function
        
        ''' <summary>
        ''' Wraps the string in a CheckVersionRequest and returns the checkVersionResponse value
        ''' from the reply, which is Nothing if that element is absent.
        ''' </summary>
        Public Function CheckVersion(ByVal checkVersion1 As String) As String
            Dim inValue As CheckVersionRequest = New CheckVersionRequest()
            inValue.checkVersion = checkVersion1
            ' As in WSCall, the interface cast dispatches to the implementation above rather than
            ' back to this overload.
            Dim retVal As CheckVersionResponse = CType(Me,KNVWebServicePortType).CheckVersion(inValue)
            Return retVal.checkVersionResponse1
        End Function
    End Class
End Namespace
