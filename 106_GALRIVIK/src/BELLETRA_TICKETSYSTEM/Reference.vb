' Defines the data contracts, message contracts and client proxy for a SOAP service with three
' operations: BugZilla_Send, BugZilla_GetPos and BugZilla_SetStatus. Each public flattened method
' on BugzillaServiceSoapClient copies its arguments into a request body and wraps that body in an
' unwrapped message contract. It then sends the message over the channel and returns the typed
' result taken from the response body. The three result types derive from BaseResult, which holds
' the shared ReturnCode and ReturnMessage and raises PropertyChanged only when a property value
' changes. All contracts share one XML namespace, so renaming a namespace, element name or Order
' value changes the wire format the service sees.
Namespace BELLETRA_TICKETSYSTEM
    
    ''' <summary>
    ''' Common result contract. The KnownType entries let the data contract serializer accept a
    ''' SendResult, GetPosResult or SetStatusResult wherever a BaseResult is declared. Any new
    ''' result subclass must also be listed here, or deserializing it through a BaseResult reference
    ''' fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BaseResult", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SendResult)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GetPosResult)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SetStatusResult))>  _
    Public Class BaseResult
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML elements that arrived in a reply but match no data member, so a received
        ''' object can be serialized again without losing them. NonSerialized keeps this store out
        ''' of the binary serialization enabled by the Serializable attribute.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backing field for ReturnCode. It starts at 0, so a locally built result reports 0 until
        ''' the setter or the deserializer assigns a value.
        ''' </summary>
        Private ReturnCodeField As Integer
        
        ''' <summary>
        ''' OptionalField lets binary deserialization of payloads that lack this field succeed,
        ''' leaving ReturnMessageField as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReturnMessageField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization throw when a reply lacks the ReturnCode element,
        ''' instead of quietly leaving the value at 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ReturnCode() As Integer
            Get
                Return Me.ReturnCodeField
            End Get
            Set
                ' Raises PropertyChanged only on a real change. Assigning 5 when the code is
                ' already 5 does nothing. Assigning 0 to a fresh object raises no event either,
                ' because the field already holds 0.
                If (Me.ReturnCodeField.Equals(value) <> true) Then
                    Me.ReturnCodeField = value
                    Me.RaisePropertyChanged("ReturnCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue False drops the ReturnMessage element from outgoing XML when the value
        ''' is Nothing, so the receiver sees it absent rather than as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property ReturnMessage() As String
            Get
                Return Me.ReturnMessageField
            End Get
            Set
                ' Compares references, not text. Assigning a string with the same characters but a
                ' different instance, such as one built at run time, still raises PropertyChanged.
                ' Assigning the very same instance does not.
                If (Object.ReferenceEquals(Me.ReturnMessageField, value) <> true) Then
                    Me.ReturnMessageField = value
                    Me.RaisePropertyChanged("ReturnMessage")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised through RaisePropertyChanged by the property setters of this class and its
        ''' subclasses, always after the backing field has been updated, so handlers read the new
        ''' value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so the derived result classes can report their own properties through the same
        ''' event. RaiseEvent with no subscribers does nothing, so no handler check is needed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Result of BugZilla_Send. The data contract serializer writes the two BaseResult members
    ''' first, then bug_id and AnzVorher.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SendResult", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class SendResult
        Inherits BaseResult
        
        ''' <summary>
        ''' Integer here, while the request bodies take bug_id as Long. A value read from this
        ''' result therefore widens without loss when passed to BugZilla_GetPos or
        ''' BugZilla_SetStatus.
        ''' </summary>
        Private bug_idField As Integer
        
        Private AnzVorherField As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property bug_id() As Integer
            Get
                Return Me.bug_idField
            End Get
            Set
                If (Me.bug_idField.Equals(value) <> true) Then
                    Me.bug_idField = value
                    Me.RaisePropertyChanged("bug_id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 puts AnzVorher after bug_id, which has the default order; members without an
        ''' Order are written first. Changing either attribute reorders the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property AnzVorher() As Integer
            Get
                Return Me.AnzVorherField
            End Get
            Set
                If (Me.AnzVorherField.Equals(value) <> true) Then
                    Me.AnzVorherField = value
                    Me.RaisePropertyChanged("AnzVorher")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of BugZilla_SetStatus. It adds only AnzVorher to the BaseResult members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SetStatusResult", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class SetStatusResult
        Inherits BaseResult
        
        Private AnzVorherField As Integer
        
        ''' <summary>
        ''' Required like ReturnCode, so a SetStatus reply without an AnzVorher element fails to
        ''' deserialize instead of reporting 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property AnzVorher() As Integer
            Get
                Return Me.AnzVorherField
            End Get
            Set
                If (Me.AnzVorherField.Equals(value) <> true) Then
                    Me.AnzVorherField = value
                    Me.RaisePropertyChanged("AnzVorher")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of BugZilla_GetPos. It has the same shape as SetStatusResult but a separate data
    ''' contract name, so the two types are not interchangeable on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetPosResult", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class GetPosResult
        Inherits BaseResult
        
        Private AnzVorherField As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property AnzVorher() As Integer
            Get
                Return Me.AnzVorherField
            End Get
            Set
                If (Me.AnzVorherField.Equals(value) <> true) Then
                    Me.AnzVorherField = value
                    Me.RaisePropertyChanged("AnzVorher")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' With IsWrapped False, no extra wrapper element is written. The Body member, named
    ''' BugZilla_GetPos, becomes the operation element itself.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class BugZilla_GetPosRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0, Name:="BugZilla_GetPos")>  _
        Public Body As BugZilla_GetPosRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As BugZilla_GetPosRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Arguments of BugZilla_GetPos, serialized in the fixed order Cert, Firma, UserID, bug_id set
    ''' by the Order values.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class BugZilla_GetPosRequestBody
        
        ''' <summary>
        ''' Omitted from the message when Nothing. The integer members below use the default
        ''' EmitDefaultValue, so they are always written, even when 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Cert As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Firma As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public UserID As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public bug_id As Long
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Cert As String, ByVal Firma As Integer, ByVal UserID As Integer, ByVal bug_id As Long)
            MyBase.New
            Me.Cert = Cert
            Me.Firma = Firma
            Me.UserID = UserID
            Me.bug_id = bug_id
        End Sub
    End Class
    
    ''' <summary>
    ''' Unwrapped reply message for BugZilla_GetPos. Its single body member is read from the
    ''' BugZilla_GetPosResponse element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class BugZilla_GetPosResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0, Name:="BugZilla_GetPosResponse")>  _
        Public Body As BugZilla_GetPosResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As BugZilla_GetPosResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class BugZilla_GetPosResponseBody
        
        ''' <summary>
        ''' Nothing when the reply carries no BugZilla_GetPosResult element. EmitDefaultValue False
        ''' also leaves the element out when a Nothing result is serialized.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public BugZilla_GetPosResult As GetPosResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal BugZilla_GetPosResult As GetPosResult)
            MyBase.New
            Me.BugZilla_GetPosResult = BugZilla_GetPosResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Unwrapped request for BugZilla_Send. The body element BugZilla_Send carries the fields of
    ''' BugZilla_SendRequestBody.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class BugZilla_SendRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0, Name:="BugZilla_Send")>  _
        Public Body As BugZilla_SendRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As BugZilla_SendRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Arguments of BugZilla_Send. Unlike the other two operations, it takes a component_id and
    ''' cf_info instead of a bug_id, and its result type SendResult is the one that carries a bug_id
    ''' field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class BugZilla_SendRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Cert As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Firma As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public UserID As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public component_id As Integer
        
        ''' <summary>
        ''' Like Cert, dropped from the message when Nothing, so passing Nothing differs on the wire
        ''' from passing a string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public cf_info As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Cert As String, ByVal Firma As Integer, ByVal UserID As Integer, ByVal component_id As Integer, ByVal cf_info As String)
            MyBase.New
            Me.Cert = Cert
            Me.Firma = Firma
            Me.UserID = UserID
            Me.component_id = component_id
            Me.cf_info = cf_info
        End Sub
    End Class
    
    ''' <summary>
    ''' Unwrapped reply for BugZilla_Send. Its body is read from the BugZilla_SendResponse element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class BugZilla_SendResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0, Name:="BugZilla_SendResponse")>  _
        Public Body As BugZilla_SendResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As BugZilla_SendResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class BugZilla_SendResponseBody
        
        ''' <summary>
        ''' Holds the SendResult read from the reply, or Nothing when that element is missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public BugZilla_SendResult As SendResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal BugZilla_SendResult As SendResult)
            MyBase.New
            Me.BugZilla_SendResult = BugZilla_SendResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Unwrapped request for BugZilla_SetStatus. The body element BugZilla_SetStatus carries six
    ''' fields in Order 0 to 5.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class BugZilla_SetStatusRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0, Name:="BugZilla_SetStatus")>  _
        Public Body As BugZilla_SetStatusRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As BugZilla_SetStatusRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class BugZilla_SetStatusRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Cert As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Firma As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public UserID As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public bug_id As Long
        
        ''' <summary>
        ''' bug_status and thetext, like Cert, are left out of the message when Nothing. Only the
        ''' two integer members and bug_id are always present.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public bug_status As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public thetext As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies each argument into the field of the same name. The parameter order matches the
        ''' serialization Order, so the positional call in the client lines up field by field.
        ''' </summary>
        Public Sub New(ByVal Cert As String, ByVal Firma As Integer, ByVal UserID As Integer, ByVal bug_id As Long, ByVal bug_status As String, ByVal thetext As String)
            MyBase.New
            Me.Cert = Cert
            Me.Firma = Firma
            Me.UserID = UserID
            Me.bug_id = bug_id
            Me.bug_status = bug_status
            Me.thetext = thetext
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class BugZilla_SetStatusResponse
        
        ''' <summary>
        ''' The reply element BugZilla_SetStatusResponse is read into this body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0, Name:="BugZilla_SetStatusResponse")>  _
        Public Body As BugZilla_SetStatusResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As BugZilla_SetStatusResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class BugZilla_SetStatusResponseBody
        
        ''' <summary>
        ''' Holds the SetStatusResult from the reply, or Nothing when that element is missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public BugZilla_SetStatusResult As SetStatusResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal BugZilla_SetStatusResult As SetStatusResult)
            MyBase.New
            Me.BugZilla_SetStatusResult = BugZilla_SetStatusResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Client proxy built on ClientBase, which opens the channel on the first call. One instance
    ''' can serve several calls before it is closed or aborted.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class BugzillaServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of BugzillaServiceSoap)
        Implements BugzillaServiceSoap
        
        ''' <summary>
        ''' Reads the endpoint for the BugzillaServiceSoap contract from application configuration.
        ''' It throws if no such endpoint, or more than one, is configured.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' remoteAddress replaces the address of the named configuration entry while keeping that
        ''' entry's binding and behaviors.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely from code, without reading configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Interface implementation that sends the message contract straight over the channel. The
        ''' flattened overload below reaches it through an interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BugZilla_GetPos(ByVal request As BugZilla_GetPosRequest) As BugZilla_GetPosResponse Implements BugzillaServiceSoap.BugZilla_GetPos
            Return MyBase.Channel.BugZilla_GetPos(request)
        End Function
        
        ''' <summary>
        ''' Builds the request body from the arguments, sends it, and unwraps the GetPosResult.
        ''' Communication failures and SOAP faults surface as exceptions from the channel call.
        ''' </summary>
        Public Function BugZilla_GetPos(ByVal Cert As String, ByVal Firma As Integer, ByVal UserID As Integer, ByVal bug_id As Long) As GetPosResult
            Dim inValue As BugZilla_GetPosRequest = New BugZilla_GetPosRequest()
            inValue.Body = New BugZilla_GetPosRequestBody()
            inValue.Body.Cert = Cert
            inValue.Body.Firma = Firma
            inValue.Body.UserID = UserID
            inValue.Body.bug_id = bug_id
            ' Casting to the interface dispatches to the message-contract implementation above,
            ' which forwards the request to the channel.
            Dim retVal As BugZilla_GetPosResponse = CType(Me,BugzillaServiceSoap).BugZilla_GetPos(inValue)
            ' Throws NullReferenceException when the reply has no body. Returns Nothing when the
            ' body lacks the result element, so callers must check for Nothing before reading
            ' ReturnCode.
            Return retVal.Body.BugZilla_GetPosResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BugZilla_Send(ByVal request As BugZilla_SendRequest) As BugZilla_SendResponse Implements BugzillaServiceSoap.BugZilla_Send
            ' Forwards the request message unchanged to the channel.
            Return MyBase.Channel.BugZilla_Send(request)
        End Function
        
        ''' <summary>
        ''' Same flow as BugZilla_GetPos: fill the body, send it through the interface, unwrap the
        ''' SendResult.
        ''' </summary>
        Public Function BugZilla_Send(ByVal Cert As String, ByVal Firma As Integer, ByVal UserID As Integer, ByVal component_id As Integer, ByVal cf_info As String) As SendResult
            Dim inValue As BugZilla_SendRequest = New BugZilla_SendRequest()
            inValue.Body = New BugZilla_SendRequestBody()
            inValue.Body.Cert = Cert
            inValue.Body.Firma = Firma
            inValue.Body.UserID = UserID
            inValue.Body.component_id = component_id
            inValue.Body.cf_info = cf_info
            Dim retVal As BugZilla_SendResponse = CType(Me,BugzillaServiceSoap).BugZilla_Send(inValue)
            ' Nothing when the reply has no BugZilla_SendResult element. A reply without a body
            ' throws here instead.
            Return retVal.Body.BugZilla_SendResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BugZilla_SetStatus(ByVal request As BugZilla_SetStatusRequest) As BugZilla_SetStatusResponse Implements BugzillaServiceSoap.BugZilla_SetStatus
            ' Forwards the request message unchanged to the channel.
            Return MyBase.Channel.BugZilla_SetStatus(request)
        End Function
        
        ''' <summary>
        ''' Same flow as the other flattened methods, with the six SetStatus arguments copied in
        ''' Order.
        ''' </summary>
        Public Function BugZilla_SetStatus(ByVal Cert As String, ByVal Firma As Integer, ByVal UserID As Integer, ByVal bug_id As Long, ByVal bug_status As String, ByVal thetext As String) As SetStatusResult
            Dim inValue As BugZilla_SetStatusRequest = New BugZilla_SetStatusRequest()
            inValue.Body = New BugZilla_SetStatusRequestBody()
            inValue.Body.Cert = Cert
            inValue.Body.Firma = Firma
            inValue.Body.UserID = UserID
            inValue.Body.bug_id = bug_id
            inValue.Body.bug_status = bug_status
            inValue.Body.thetext = thetext
            Dim retVal As BugZilla_SetStatusResponse = CType(Me,BugzillaServiceSoap).BugZilla_SetStatus(inValue)
            ' Nothing when the reply has no BugZilla_SetStatusResult element. A reply without a
            ' body throws NullReferenceException.
            Return retVal.Body.BugZilla_SetStatusResult
        End Function
    End Class
End Namespace
