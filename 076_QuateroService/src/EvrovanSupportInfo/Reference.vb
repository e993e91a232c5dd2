' Defines the data contracts, SOAP message wrappers and client proxy for one service operation,
' SendSupportInformation. A caller passes an Identification, a SupportInformation and an array of
' SupportInformationApp to the convenience overload on SupportInfoSoapClient. That overload packs
' them into a SendSupportInformationRequestBody inside an unwrapped SendSupportInformationRequest
' and sends it through the WCF channel. It then unwraps the ResultSendInfo from the response body.
' Every data contract class follows one pattern: setters raise PropertyChanged only when the
' stored value changes, and ExtensionData carries unknown incoming elements so they can be written
' back out unchanged.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace EvrovanSupportInfo
    
    ''' <summary>
    ''' One application entry in the nSpApps array of a request. The two integer keys are required
    ''' on the wire, while Name and KeyWert may be absent. The DataContract name and namespace, not
    ''' the class name, decide the XML element names, so renaming the class does not change the wire
    ''' format but changing these attribute values does.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SupportInformationApp", [Namespace]:="http://quatero.de/"),  _
     System.SerializableAttribute()>  _
    Public Class SupportInformationApp
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements the data contract serializer did not recognise, so they round-trip
        ''' through this object. NonSerialized keeps the field out of binary (Serializable)
        ''' serialization, where it would have no meaning.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' This integer field has no OptionalField mark, so a binary-serialized stream that lacks
        ''' it fails to deserialize. The string fields below tolerate their absence.
        ''' </summary>
        Private IDField As Integer
        
        Private SpInfoIDField As Integer
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept older streams that lack this field and
        ''' leave it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KeyWertField As String
        
        ''' <summary>
        ''' Browsable(false) hides this plumbing property from property grids and designers. Code
        ''' that copies or clones these objects should carry it along, or unknown data is lost on
        ''' the next send.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired means the ID element is always written, even when it is 0. Deserializing a
        ''' message that lacks it throws a SerializationException.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer Equals compares by value. If ID is 5, assigning 5 again raises nothing,
                ' and assigning 6 stores it and raises exactly one PropertyChanged with "ID".
                If Not (Me.IDField.Equals(value)) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required like ID. With no Order set, it is written right after ID because unordered
        ''' members come first, sorted alphabetically.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property SpInfoID() As Integer
            Get
                Return Me.SpInfoIDField
            End Get
            Set
                If Not (Me.SpInfoIDField.Equals(value)) Then
                    Me.SpInfoIDField = value
                    Me.RaisePropertyChanged("SpInfoID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places Name after the unordered ID and SpInfoID. EmitDefaultValue false drops
        ''' the element entirely when Name is Nothing, instead of sending a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                ' Strings are compared by reference, not by text. If the field holds "abc" and a
                ' different String instance also holding "abc" is assigned, the event still fires.
                ' Assigning Nothing when the field is already Nothing fires nothing.
                If Not (Object.ReferenceEquals(Me.NameField, value)) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 makes KeyWert the last element of this contract, after Name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property KeyWert() As String
            Get
                Return Me.KeyWertField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.KeyWertField, value)) Then
                    Me.KeyWertField = value
                    Me.RaisePropertyChanged("KeyWert")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers attached here receive the property name passed to RaisePropertyChanged. The
        ''' names are literal strings, so they must be kept in step if a property is renamed.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent with no handlers attached does nothing in Visual Basic, so no null check is
        ''' needed. Protected lets a derived class signal changes to its own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Company address and contact record, with every member an optional string. A null member is
    ''' simply left out of the message, and incoming unknown elements go to ExtensionData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SupportInformationKundeFirmendaten", [Namespace]:="http://quatero.de/"),  _
     System.SerializableAttribute()>  _
    Public Class SupportInformationKundeFirmendaten
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Bezeichnung1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Bezeichnung2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StrasseField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PLZField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TelefonField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FaxField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private eMailField As String
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Bezeichnung1, Bezeichnung2, Name and Strasse have no Order. They are serialized first,
        ''' in alphabetical order, followed by the numbered members PLZ through eMail in ascending
        ''' Order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Bezeichnung1() As String
            Get
                Return Me.Bezeichnung1Field
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.Bezeichnung1Field, value)) Then
                    Me.Bezeichnung1Field = value
                    Me.RaisePropertyChanged("Bezeichnung1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Bezeichnung2() As String
            Get
                Return Me.Bezeichnung2Field
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.Bezeichnung2Field, value)) Then
                    Me.Bezeichnung2Field = value
                    Me.RaisePropertyChanged("Bezeichnung2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.NameField, value)) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Strasse() As String
            Get
                Return Me.StrasseField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.StrasseField, value)) Then
                    Me.StrasseField = value
                    Me.RaisePropertyChanged("Strasse")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 4 puts PLZ right after the unordered block. Ort, Telefon, Fax and eMail follow as
        ''' 5 to 8. Deserialization with the data contract serializer expects this sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property PLZ() As String
            Get
                Return Me.PLZField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.PLZField, value)) Then
                    Me.PLZField = value
                    Me.RaisePropertyChanged("PLZ")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Ort() As String
            Get
                Return Me.OrtField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.OrtField, value)) Then
                    Me.OrtField = value
                    Me.RaisePropertyChanged("Ort")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property Telefon() As String
            Get
                Return Me.TelefonField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.TelefonField, value)) Then
                    Me.TelefonField = value
                    Me.RaisePropertyChanged("Telefon")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property Fax() As String
            Get
                Return Me.FaxField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.FaxField, value)) Then
                    Me.FaxField = value
                    Me.RaisePropertyChanged("Fax")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The lowercase leading letter is part of the element name on the wire. Changing the
        ''' property name would change the element the serializer reads and writes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property eMail() As String
            Get
                Return Me.eMailField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.eMailField, value)) Then
                    Me.eMailField = value
                    Me.RaisePropertyChanged("eMail")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds two optional sender strings. Neither has an Order, so they are written alphabetically:
    ''' ProjektFormularAbsender before RegieFormularAbsender.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SupportInformationKundeFormularFirmendaten", [Namespace]:="http://quatero.de/"),  _
     System.SerializableAttribute()>  _
    Public Class SupportInformationKundeFormularFirmendaten
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProjektFormularAbsenderField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegieFormularAbsenderField As String
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property ProjektFormularAbsender() As String
            Get
                Return Me.ProjektFormularAbsenderField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.ProjektFormularAbsenderField, value)) Then
                    Me.ProjektFormularAbsenderField = value
                    Me.RaisePropertyChanged("ProjektFormularAbsender")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property RegieFormularAbsender() As String
            Get
                Return Me.RegieFormularAbsenderField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.RegieFormularAbsenderField, value)) Then
                    Me.RegieFormularAbsenderField = value
                    Me.RaisePropertyChanged("RegieFormularAbsender")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Outcome of a SendSupportInformation call as returned in the response body. It pairs a
    ''' required integer code with optional text, and this code does not interpret either value.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ResultSendInfo", [Namespace]:="http://quatero.de/"),  _
     System.SerializableAttribute()>  _
    Public Class ResultSendInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private ErrCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrTextField As String
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always present in a valid response, because a missing element makes deserialization
        ''' fail. A caller can therefore read ErrCode without checking whether it was set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ErrCode() As Integer
            Get
                Return Me.ErrCodeField
            End Get
            Set
                If Not (Me.ErrCodeField.Equals(value)) Then
                    Me.ErrCodeField = value
                    Me.RaisePropertyChanged("ErrCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing when the service omits the element, since EmitDefaultValue false means absence
        ''' and null are equivalent here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property ErrText() As String
            Get
                Return Me.ErrTextField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.ErrTextField, value)) Then
                    Me.ErrTextField = value
                    Me.RaisePropertyChanged("ErrText")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Message-level request. IsWrapped false means no extra wrapper element is added around the
    ''' body. The Body member itself becomes the single SOAP body element, named
    ''' SendSupportInformation in the contract namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class SendSupportInformationRequest
        
        ''' <summary>
        ''' The MessageBodyMember Name, not the field or class name, sets the outgoing element name.
        ''' Order 0 makes it the only and first body part.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSupportInformation", [Namespace]:="http://quatero.de/", Order:=0)>  _
        Public Body As SendSupportInformationRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body by reference without copying it. Later changes to that body object
        ''' before sending are what go out.
        ''' </summary>
        Public Sub New(ByVal Body As SendSupportInformationRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Children of the request body element. Order 0 to 2 fixes the element sequence as
    ''' identification, support info, then the app array. Members that are Nothing are omitted from
    ''' the message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://quatero.de/")>  _
    Public Class SendSupportInformationRequestBody
        
        ''' <summary>
        ''' Identification comes from the other namespace block below, so its elements use that
        ''' contract's own XML namespace, not this one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public nIdentification As Quatero.Service.EvrovanWebserviceManager.Identification
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public nSupportInfo As SupportInformation
        
        ''' <summary>
        ''' An empty array is still sent as an empty element. Only Nothing leaves the element out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public nSpApps() As SupportInformationApp
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal nIdentification As Quatero.Service.EvrovanWebserviceManager.Identification, ByVal nSupportInfo As SupportInformation, ByVal nSpApps() As SupportInformationApp)
            MyBase.New
            Me.nIdentification = nIdentification
            Me.nSupportInfo = nSupportInfo
            Me.nSpApps = nSpApps
        End Sub
    End Class
    
    ''' <summary>
    ''' Response counterpart of SendSupportInformationRequest, also unwrapped, so the body element
    ''' is read directly into Body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class SendSupportInformationResponse
        
        ''' <summary>
        ''' The incoming body element must carry this name and namespace to bind to Body. An element
        ''' under another name is not mapped to this member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSupportInformationResponse", [Namespace]:="http://quatero.de/", Order:=0)>  _
        Public Body As SendSupportInformationResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SendSupportInformationResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://quatero.de/")>  _
    Public Class SendSupportInformationResponseBody
        
        ''' <summary>
        ''' Nothing if the response body lacks this element, since no required flag forces it to be
        ''' present.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public SendSupportInformationResult As ResultSendInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SendSupportInformationResult As ResultSendInfo)
            MyBase.New
            Me.SendSupportInformationResult = SendSupportInformationResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Client proxy for the SupportInfoSoap contract. ClientBase manages the channel lifetime, so
    ''' an instance should be closed or aborted after use like any WCF client.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SupportInfoSoapClient
        Inherits System.ServiceModel.ClientBase(Of Quatero.Service.EvrovanSupportInfo.SupportInfoSoap)
        Implements Quatero.Service.EvrovanSupportInfo.SupportInfoSoap
        
        ''' <summary>
        ''' Uses the configured client endpoint for this contract. ClientBase throws if the
        ''' configuration defines none, or more than one without a name.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint from configuration, taking its binding and address from there.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding from the named configuration endpoint but overrides its address with
        ''' the given URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Bypasses configuration entirely, so the caller is responsible for a binding that matches
        ''' the service.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message-contract form of the operation, hidden from IntelliSense by the Advanced state.
        ''' It forwards to the channel, which ClientBase creates and opens on first access. Faults
        ''' and transport errors surface as exceptions from this call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendSupportInformation(ByVal request As SendSupportInformationRequest) As SendSupportInformationResponse Implements SupportInfoSoap.SendSupportInformation
            Return MyBase.Channel.SendSupportInformation(request)
        End Function
        
        ''' <summary>
        ''' Convenience form that callers normally use. It takes the three body parts directly and
        ''' returns only the ResultSendInfo, hiding the request and response wrappers.
        ''' </summary>
        Public Function SendSupportInformation(ByVal nIdentification As Quatero.Service.EvrovanWebserviceManager.Identification, ByVal nSupportInfo As SupportInformation, ByVal nSpApps() As SupportInformationApp) As ResultSendInfo
            ' The Body must be created before assigning its members, because a new request's Body
            ' starts as Nothing.
            Dim inValue As SendSupportInformationRequest = New SendSupportInformationRequest()
            inValue.Body = New SendSupportInformationRequestBody()
            inValue.Body.nIdentification = nIdentification
            inValue.Body.nSupportInfo = nSupportInfo
            inValue.Body.nSpApps = nSpApps
            ' Casting to the interface routes the call through the message-contract implementation
            ' above, so both overloads share one send path.
            Dim retVal As SendSupportInformationResponse = CType(Me,SupportInfoSoap).SendSupportInformation(inValue)
            ' Returns the unwrapped result, which can be Nothing when the response omitted it, so
            ' callers should check before reading ErrCode.
            Return retVal.Body.SendSupportInformationResult
        End Function
    End Class
End Namespace

Namespace EvrovanWebserviceManager
    
    ''' <summary>
    ''' Identifies the calling installation in each request. It belongs to its own namespace block
    ''' and uses a contract namespace distinct from the types above, which is why the request body
    ''' references it by full name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Identification", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class Identification
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ApplicationKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ComputernameField As String
        
        ''' <summary>
        ''' An integer field without OptionalField, so binary-serialized data must always contain
        ''' it. The data contract also marks its property as required.
        ''' </summary>
        Private EvrovanKdNrField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProgrammVersionField As String
        
        Private ProgrammVersionDatumField As Date
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unordered, so it is serialized first, ahead of Computername and EvrovanKdNr in
        ''' alphabetical order. Nothing leaves the element out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property ApplicationKey() As String
            Get
                Return Me.ApplicationKeyField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.ApplicationKeyField, value)) Then
                    Me.ApplicationKeyField = value
                    Me.RaisePropertyChanged("ApplicationKey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Computername() As String
            Get
                Return Me.ComputernameField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.ComputernameField, value)) Then
                    Me.ComputernameField = value
                    Me.RaisePropertyChanged("Computername")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required, so 0 is still written when the value was never set. A message without this
        ''' element fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property EvrovanKdNr() As Integer
            Get
                Return Me.EvrovanKdNrField
            End Get
            Set
                If Not (Me.EvrovanKdNrField.Equals(value)) Then
                    Me.EvrovanKdNrField = value
                    Me.RaisePropertyChanged("EvrovanKdNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the three unordered members because of Order 3. It is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property ProgrammVersion() As String
            Get
                Return Me.ProgrammVersionField
            End Get
            Set
                If Not (Object.ReferenceEquals(Me.ProgrammVersionField, value)) Then
                    Me.ProgrammVersionField = value
                    Me.RaisePropertyChanged("ProgrammVersion")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This is required and of type Date, so an unset value is sent as Date.MinValue rather
        ''' than omitted. Order 4 places it after ProgrammVersion (Order 3), and both follow the
        ''' unordered ApplicationKey, Computername and EvrovanKdNr.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property ProgrammVersionDatum() As Date
            Get
                Return Me.ProgrammVersionDatumField
            End Get
            Set
                ' Date Equals compares ticks only and ignores DateTimeKind. Assigning the same
                ' instant with a different Kind therefore neither stores the new value nor raises
                ' the event.
                If Not (Me.ProgrammVersionDatumField.Equals(value)) Then
                    Me.ProgrammVersionDatumField = value
                    Me.RaisePropertyChanged("ProgrammVersionDatum")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same notification helper as in the other contracts. Subscribers get the literal property
        ''' name that the setter passes in.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
