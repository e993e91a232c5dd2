' Declares the data contracts and the SOAP client through which the service asks a remote web
' service manager for information messages and for records of customers moved between servers. A
' caller builds a WebserviceManagerSoapClient and calls GetWebServiceInformation or
' GetWebServiceOnlineUmstellung with an Identification. Each call wraps that argument in a request
' body, sends it over the WCF channel and unwraps the typed result from the response body. Each
' result holds an error code, optional error text and an array of detail records. The contract
' classes keep unknown XML in ExtensionData and raise PropertyChanged whenever a setter receives a
' value different from the stored one.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace EvrovanWebserviceManager
    
    ''' <summary>
    ''' Result of the information query. The contract name and namespace in the attribute must match
    ''' the XML the server sends, otherwise the DataContractSerializer does not recognise the
    ''' elements and the members stay at their defaults.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ResultWebServiceInformation", [Namespace]:="http://tempuri.org/")>  _
    Public Class ResultWebServiceInformation
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML elements this contract does not declare, so they survive a
        ''' deserialize/serialize round trip. It is marked NonSerialized so that formatter
        ''' serialization through the Serializable attribute skips it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Has no OptionalField mark because the ErrCode property is declared IsRequired, so every
        ''' reply is expected to carry it.
        ''' </summary>
        Private ErrCodeField As Integer
        
        ''' <summary>
        ''' OptionalField lets formatter deserialization accept a stream that lacks this field and
        ''' leave it Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrTextField As String
        
        ''' <summary>
        ''' Stays Nothing when the reply has no Informations element, so callers must check for
        ''' Nothing before iterating.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InformationsField() As WebserviceInformation
        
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
        ''' IsRequired makes the DataContractSerializer throw a SerializationException when a reply
        ''' lacks ErrCode. Members without Order, like the three here, are written in alphabetical
        ''' order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ErrCode() As Integer
            Get
                Return Me.ErrCodeField
            End Get
            Set
                ' Integer.Equals compares by value, so assigning the current value, for example 0
                ' to 0, raises no event.
                If (Me.ErrCodeField.Equals(value) <> true) Then
                    Me.ErrCodeField = value
                    Me.RaisePropertyChanged("ErrCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue False leaves a Nothing ErrText out of the XML entirely instead of
        ''' writing a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property ErrText() As String
            Get
                Return Me.ErrTextField
            End Get
            Set
                ' The comparison is by reference, so assigning a different string instance with
                ' the same text still counts as a change and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.ErrTextField, value) <> true) Then
                    Me.ErrTextField = value
                    Me.RaisePropertyChanged("ErrText")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Informations() As WebserviceInformation()
            Get
                Return Me.InformationsField
            End Get
            Set
                ' Assigning a new array raises PropertyChanged, but changing elements inside the
                ' current array raises nothing, because only the reference is compared.
                If (Object.ReferenceEquals(Me.InformationsField, value) <> true) Then
                    Me.InformationsField = value
                    Me.RaisePropertyChanged("Informations")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each setter calls this after storing the new value, so handlers already read the updated
        ''' property. When there are no subscribers, RaiseEvent does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<summary>
    '''Remarks:
    '''Eine Webmeldungs-Information (grundsätzlich für Onlineumstellung)
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WebserviceInformation", [Namespace]:="http://tempuri.org/")>  _
    Public Class WebserviceInformation
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' ID has no Order, so it is serialized before the members numbered 1 to 9. The
        ''' deserializer expects that sequence, and an element arriving out of order is not bound to
        ''' its member.
        ''' </summary>
        Private IDField As Integer
        
        ''' <summary>
        ''' Required like the other value-type members. A missing element fails deserialization
        ''' instead of leaving the default date.
        ''' </summary>
        Private AnlageDatumField As Date
        
        Private MeldeNummerField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MeldungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MeldungHtmlField As String
        
        Private ServerNrVonField As Integer
        
        Private ServerNrNachField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ServerDienstField As String
        
        Private AktivField As Boolean
        
        ''' <summary>
        ''' The typed counterpart sent next to the plain MeldeNummer integer. It is the last member
        ''' in the serialization order.
        ''' </summary>
        Private MeldeNummerTypisiertField As MeldeNummernOption
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places AnlageDatum directly after ID in the XML. Renumbering any Order value
        ''' changes the expected element sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property AnlageDatum() As Date
            Get
                Return Me.AnlageDatumField
            End Get
            Set
                ' Date.Equals compares the tick values, so the same moment assigned again raises
                ' no event even if it carries a different Kind.
                If (Me.AnlageDatumField.Equals(value) <> true) Then
                    Me.AnlageDatumField = value
                    Me.RaisePropertyChanged("AnlageDatum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property MeldeNummer() As Integer
            Get
                Return Me.MeldeNummerField
            End Get
            Set
                If (Me.MeldeNummerField.Equals(value) <> true) Then
                    Me.MeldeNummerField = value
                    Me.RaisePropertyChanged("MeldeNummer")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Meldung and MeldungHtml are both optional and are omitted when Nothing. A reply may
        ''' carry either, both or neither, and absent ones read as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Meldung() As String
            Get
                Return Me.MeldungField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MeldungField, value) <> true) Then
                    Me.MeldungField = value
                    Me.RaisePropertyChanged("Meldung")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property MeldungHtml() As String
            Get
                Return Me.MeldungHtmlField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MeldungHtmlField, value) <> true) Then
                    Me.MeldungHtmlField = value
                    Me.RaisePropertyChanged("MeldungHtml")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ServerNrVon and ServerNrNach are both required integers, at Order 5 and 6.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property ServerNrVon() As Integer
            Get
                Return Me.ServerNrVonField
            End Get
            Set
                If (Me.ServerNrVonField.Equals(value) <> true) Then
                    Me.ServerNrVonField = value
                    Me.RaisePropertyChanged("ServerNrVon")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property ServerNrNach() As Integer
            Get
                Return Me.ServerNrNachField
            End Get
            Set
                If (Me.ServerNrNachField.Equals(value) <> true) Then
                    Me.ServerNrNachField = value
                    Me.RaisePropertyChanged("ServerNrNach")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional string at Order 7. When it is absent it reads as Nothing, not as an empty
        ''' string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property ServerDienst() As String
            Get
                Return Me.ServerDienstField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ServerDienstField, value) <> true) Then
                    Me.ServerDienstField = value
                    Me.RaisePropertyChanged("ServerDienst")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required, so a reply without Aktiv fails instead of defaulting to False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Aktiv() As Boolean
            Get
                Return Me.AktivField
            End Get
            Set
                If (Me.AktivField.Equals(value) <> true) Then
                    Me.AktivField = value
                    Me.RaisePropertyChanged("Aktiv")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property MeldeNummerTypisiert() As MeldeNummernOption
            Get
                Return Me.MeldeNummerTypisiertField
            End Get
            Set
                ' Uses the Equals of the MeldeNummernOption type to decide whether a change event
                ' is raised.
                If (Me.MeldeNummerTypisiertField.Equals(value) <> true) Then
                    Me.MeldeNummerTypisiertField = value
                    Me.RaisePropertyChanged("MeldeNummerTypisiert")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Bound views subscribe here. Property names are passed as string literals, so renaming a
        ''' property also requires changing its literal.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<summary>
    '''Remarks:
    '''Um das Webservice-Result zu komplettieren
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ResultWebServiceOnlineUmstellung", [Namespace]:="http://tempuri.org/")>  _
    Public Class ResultWebServiceOnlineUmstellung
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The same ExtensionData role as in the other contracts: unknown elements of the
        ''' relocation result are kept for round-tripping.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Required on the wire through the ErrCode property's IsRequired flag, so an absent
        ''' element throws on deserialization.
        ''' </summary>
        Private ErrCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrTextField As String
        
        ''' <summary>
        ''' Remains Nothing when the server sends no Umstellungen element, since the property is
        ''' optional and not emitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UmstellungenField() As WebserviceOnlineUmstellung
        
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
        ''' Unordered members serialize alphabetically: ErrCode, ErrText, then Umstellungen.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ErrCode() As Integer
            Get
                Return Me.ErrCodeField
            End Get
            Set
                If (Me.ErrCodeField.Equals(value) <> true) Then
                    Me.ErrCodeField = value
                    Me.RaisePropertyChanged("ErrCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted from the XML when Nothing, so an absent error text and a Nothing one look the
        ''' same to the receiver.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property ErrText() As String
            Get
                Return Me.ErrTextField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrTextField, value) <> true) Then
                    Me.ErrTextField = value
                    Me.RaisePropertyChanged("ErrText")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Umstellungen() As WebserviceOnlineUmstellung()
            Get
                Return Me.UmstellungenField
            End Get
            Set
                ' Reference comparison: only replacing the array raises PropertyChanged, not
                ' editing its elements.
                If (Object.ReferenceEquals(Me.UmstellungenField, value) <> true) Then
                    Me.UmstellungenField = value
                    Me.RaisePropertyChanged("Umstellungen")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raised after the field is updated, so handlers see the new value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<summary>
    '''Remarks:
    '''ACHTUNG:
    '''KEINE automatischen entfernen von leeren Nodes, etc. verursachen Probleme beim Deserialisieren !!!!
    '''(führte auch zu "SW wird beendet" auf Seiten der EvrovanHotline)
    '''Zweck der Klasse:
    '''Eine Webmeldungs-Information bzgl. der Online-Umstelleung von Kunden auf anderen Servern
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WebserviceOnlineUmstellung", [Namespace]:="http://tempuri.org/")>  _
    Public Class WebserviceOnlineUmstellung
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps undeclared XML elements so they are written back out unchanged on
        ''' re-serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' All four data members of this contract are required, so a reply missing any of ID,
        ''' AnlageDatum, ServerNrVon or ServerNrNach fails deserialization.
        ''' </summary>
        Private IDField As Integer
        
        Private AnlageDatumField As Date
        
        Private ServerNrVonField As Integer
        
        Private ServerNrNachField As Integer
        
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
        ''' ID has no Order and is therefore serialized first, ahead of the members numbered 1 to 3.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property AnlageDatum() As Date
            Get
                Return Me.AnlageDatumField
            End Get
            Set
                ' Compares by ticks through Date.Equals, so reassigning the same moment raises no
                ' event.
                If (Me.AnlageDatumField.Equals(value) <> true) Then
                    Me.AnlageDatumField = value
                    Me.RaisePropertyChanged("AnlageDatum")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 and 3 fix ServerNrVon before ServerNrNach in the XML sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property ServerNrVon() As Integer
            Get
                Return Me.ServerNrVonField
            End Get
            Set
                If (Me.ServerNrVonField.Equals(value) <> true) Then
                    Me.ServerNrVonField = value
                    Me.RaisePropertyChanged("ServerNrVon")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property ServerNrNach() As Integer
            Get
                Return Me.ServerNrNachField
            End Get
            Set
                If (Me.ServerNrNachField.Equals(value) <> true) Then
                    Me.ServerNrNachField = value
                    Me.RaisePropertyChanged("ServerNrNach")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every setter of this class to notify listeners after a real change.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Typed WCF client. ClientBase owns the channel and its lifetime. The constructors differ only
    ''' in where the binding and address come from: the application configuration, configuration
    ''' plus an overriding address, or both supplied in code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class WebserviceManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Quatero.Service.EvrovanWebserviceManager.WebserviceManagerSoap)
        Implements Quatero.Service.EvrovanWebserviceManager.WebserviceManagerSoap
        
        ''' <summary>
        ''' Takes the endpoint for this contract from the application configuration. ClientBase
        ''' throws if it cannot find exactly one usable endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The string address replaces the address of the named configuration endpoint while
        ''' keeping its binding.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file, because the binding and address are supplied directly.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Explicit interface implementation, hidden from IntelliSense by EditorBrowsable Advanced.
        ''' It passes the wrapped request message straight to the underlying channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EvrovanWebserviceManager_WebserviceManagerSoap_GetWebServiceInformation(ByVal request As Quatero.Service.EvrovanWebserviceManager.GetWebServiceInformationRequest) As Quatero.Service.EvrovanWebserviceManager.GetWebServiceInformationResponse Implements Quatero.Service.EvrovanWebserviceManager.WebserviceManagerSoap.GetWebServiceInformation
            Return MyBase.Channel.GetWebServiceInformation(request)
        End Function
        
        ''' <summary>
        ''' Wraps the single argument in a request and its body, then calls the interface method
        ''' through a cast. That cast routes to the channel method above. The result is taken from
        ''' the response body.
        ''' </summary>
        Public Function GetWebServiceInformation(ByVal nIdentification As Identification) As Quatero.Service.EvrovanWebserviceManager.ResultWebServiceInformation
            Dim inValue As Quatero.Service.EvrovanWebserviceManager.GetWebServiceInformationRequest = New Quatero.Service.EvrovanWebserviceManager.GetWebServiceInformationRequest()
            inValue.Body = New Quatero.Service.EvrovanWebserviceManager.GetWebServiceInformationRequestBody()
            inValue.Body.nIdentification = nIdentification
            ' The cast is needed because the interface member is implemented under a different
            ' public name, so calling it on Me directly would not resolve.
            Dim retVal As Quatero.Service.EvrovanWebserviceManager.GetWebServiceInformationResponse = CType(Me,Quatero.Service.EvrovanWebserviceManager.WebserviceManagerSoap).GetWebServiceInformation(inValue)
            Return retVal.Body.GetWebServiceInformationResult
        End Function
        
        ''' <summary>
        ''' Same pass-through as for the information call, but for the relocation operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EvrovanWebserviceManager_WebserviceManagerSoap_GetWebServiceOnlineUmstellung(ByVal request As Quatero.Service.EvrovanWebserviceManager.GetWebServiceOnlineUmstellungRequest) As Quatero.Service.EvrovanWebserviceManager.GetWebServiceOnlineUmstellungResponse Implements Quatero.Service.EvrovanWebserviceManager.WebserviceManagerSoap.GetWebServiceOnlineUmstellung
            Return MyBase.Channel.GetWebServiceOnlineUmstellung(request)
        End Function
        
        ''' <summary>
        ''' Mirrors GetWebServiceInformation: builds request and body, sends through the interface,
        ''' and returns the relocation result from the response body.
        ''' </summary>
        Public Function GetWebServiceOnlineUmstellung(ByVal nIdentification As Identification) As Quatero.Service.EvrovanWebserviceManager.ResultWebServiceOnlineUmstellung
            Dim inValue As Quatero.Service.EvrovanWebserviceManager.GetWebServiceOnlineUmstellungRequest = New Quatero.Service.EvrovanWebserviceManager.GetWebServiceOnlineUmstellungRequest()
            inValue.Body = New Quatero.Service.EvrovanWebserviceManager.GetWebServiceOnlineUmstellungRequestBody()
            inValue.Body.nIdentification = nIdentification
            Dim retVal As Quatero.Service.EvrovanWebserviceManager.GetWebServiceOnlineUmstellungResponse = CType(Me,Quatero.Service.EvrovanWebserviceManager.WebserviceManagerSoap).GetWebServiceOnlineUmstellung(inValue)
            Return retVal.Body.GetWebServiceOnlineUmstellungResult
        End Function
    End Class
End Namespace
