' Defines the XML data contracts for an order web service. Request bodies carry a tenant string, a
' user name, a password, and either a status filter or an integer order ID. Responses carry an
' error code, an optional error text and, for order queries, an array of Auftrag records. A caller
' fills a request body, DataContractSerializer writes its members in Order sequence, and the reply
' is read back into ResultGetAuftrage or ResultBase. Response setters raise PropertyChanged only
' when the stored value actually changes, and unknown reply elements are kept in ExtensionData so
' a read-modify-write cycle does not drop them.
Imports System.Runtime.Serialization

Namespace EvrovanAuftragService
    
    ''' <summary>
    ''' Response for an order query. It declares ErrCode and ErrText itself instead of inheriting
    ''' ResultBase, so a change to the error members has to be made in both classes. The contract
    ''' Name and Namespace must match the service's XML exactly; changing them breaks
    ''' deserialization even if the CLR class name stays the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ResultGetAuftrage", [Namespace]:="http://quatero.de/")>  _
    Public Class ResultGetAuftrage
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized makes the [Serializable] formatters skip this field.
        ''' DataContractSerializer fills it through IExtensibleDataObject with any elements this
        ''' class has no member for.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the [Serializable] formatters read streams that lack this field
        ''' without throwing. It has no effect on the XML contract, which is governed by the
        ''' DataMember attributes below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AuftraegeField() As Quatero.Service.EvrovanAuftragService.Auftrag
        
        ''' <summary>
        ''' Stays 0 until set. Because MaxAuftragsID is IsRequired, a reply without that element
        ''' fails deserialization instead of silently leaving 0.
        ''' </summary>
        Private MaxAuftragsIDField As Integer
        
        Private ErrCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrTextField As String
        
        ''' <summary>
        ''' Round-trip store. On read, DataContractSerializer places unmatched elements here, and on
        ''' write it emits them again, so the getter and setter must not transform the value.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Auftraege and MaxAuftragsID have no Order, so the serializer writes them first,
        ''' alphabetically, followed by ErrCode (Order 2) and ErrText (Order 3). The resulting
        ''' sequence is Auftraege, MaxAuftragsID, ErrCode, ErrText. With EmitDefaultValue false a
        ''' Nothing array is omitted, and reading such a reply leaves the property Nothing rather
        ''' than an empty array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Auftraege() As Quatero.Service.EvrovanAuftragService.Auftrag()
            Get
                Return Me.AuftraegeField
            End Get
            Set
                ' Compares by reference. Assigning a new array holding the same elements still
                ' raises PropertyChanged, while changing elements inside the current array raises
                ' nothing.
                If (Object.ReferenceEquals(Me.AuftraegeField, value) <> true) Then
                    Me.AuftraegeField = value
                    Me.RaisePropertyChanged("Auftraege")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property MaxAuftragsID() As Integer
            Get
                Return Me.MaxAuftragsIDField
            End Get
            Set
                ' Integer.Equals compares values, so setting 10 and then 10 again raises one
                ' notification, not two.
                If (Me.MaxAuftragsIDField.Equals(value) <> true) Then
                    Me.MaxAuftragsIDField = value
                    Me.RaisePropertyChanged("MaxAuftragsID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization throw when the reply has no ErrCode element. Because
        ''' EmitDefaultValue is left true, a value of 0 is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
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
        ''' Optional on the wire: a Nothing ErrText is omitted, and a missing element leaves it
        ''' Nothing. The short attribute name resolves through the Imports line and means the same
        ''' as the fully qualified form.
        ''' </summary>
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property ErrText() As String
            Get
                Return Me.ErrTextField
            End Get
            Set
                ' Reference comparison on a String, so equal text held in a different String
                ' instance counts as a change and raises the event.
                If (Object.ReferenceEquals(Me.ErrTextField, value) <> true) Then
                    Me.ErrTextField = value
                    Me.RaisePropertyChanged("ErrText")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by the data-member setters after the field has been stored, so a handler that
        ''' reads the property sees the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so the setters work without
        ''' listeners. Being Protected, it can also be called from derived classes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One order record inside ResultGetAuftrage.Auftraege. The Integer, enum and Date members are
    ''' IsRequired, so a record missing any of them fails deserialization. String members use
    ''' EmitDefaultValue false and are left out of the XML when Nothing. DebuggerStepThrough makes
    ''' the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Auftrag", [Namespace]:="http://quatero.de/")>  _
    Public Class Auftrag
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backs the ID property, whose setter compares by value, so repeated assignment of the
        ''' same number stays silent.
        ''' </summary>
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BestellerUserIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BestellerUserNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BestellerFirmennameField As String
        
        Private RechKundeIDField As Integer
        
        Private RechKundeNrField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RechKundeNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RechKundeTypField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnlagenNummerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnlagenStraßeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnlagenPLZField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnlagenOrtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnlagenTelefonField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnlagenKontaktpersonField As String
        
        ''' <summary>
        ''' LieferDatum and LieferZeit are stored as the raw strings received. No parsing or format
        ''' check happens here, so consumers must convert them themselves.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LieferDatumField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LieferZeitField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AuftragsBemerkungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BestellNummerField As String
        
        ''' <summary>
        ''' Enum-typed and required. The setter compares with Equals, so reassigning the current
        ''' value raises no event.
        ''' </summary>
        Private StatusField As Quatero.Service.EvrovanAuftragService.StatusOption
        
        ''' <summary>
        ''' A Date, unlike the string-typed LieferDatum, so its text is parsed during
        ''' deserialization and must be in a form the serializer accepts.
        ''' </summary>
        Private ErstellDatumField As Date
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ID has no Order, so the serializer places it before the ordered members 1 to 19.
        ''' IsRequired means a record without it fails to load.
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
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property BestellerUserId() As String
            Get
                Return Me.BestellerUserIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BestellerUserIdField, value) <> true) Then
                    Me.BestellerUserIdField = value
                    Me.RaisePropertyChanged("BestellerUserId")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property BestellerUserName() As String
            Get
                Return Me.BestellerUserNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BestellerUserNameField, value) <> true) Then
                    Me.BestellerUserNameField = value
                    Me.RaisePropertyChanged("BestellerUserName")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property BestellerFirmenname() As String
            Get
                Return Me.BestellerFirmennameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BestellerFirmennameField, value) <> true) Then
                    Me.BestellerFirmennameField = value
                    Me.RaisePropertyChanged("BestellerFirmenname")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RechKundeID and RechKundeNr are both required integers. Unlike the string members they
        ''' are always written, including when 0.
        ''' </summary>
        <DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property RechKundeID() As Integer
            Get
                Return Me.RechKundeIDField
            End Get
            Set
                If (Me.RechKundeIDField.Equals(value) <> true) Then
                    Me.RechKundeIDField = value
                    Me.RaisePropertyChanged("RechKundeID")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property RechKundeNr() As Integer
            Get
                Return Me.RechKundeNrField
            End Get
            Set
                If (Me.RechKundeNrField.Equals(value) <> true) Then
                    Me.RechKundeNrField = value
                    Me.RaisePropertyChanged("RechKundeNr")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property RechKundeName() As String
            Get
                Return Me.RechKundeNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RechKundeNameField, value) <> true) Then
                    Me.RechKundeNameField = value
                    Me.RaisePropertyChanged("RechKundeName")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property RechKundeTyp() As String
            Get
                Return Me.RechKundeTypField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RechKundeTypField, value) <> true) Then
                    Me.RechKundeTypField = value
                    Me.RaisePropertyChanged("RechKundeTyp")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property AnlagenNummer() As String
            Get
                Return Me.AnlagenNummerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnlagenNummerField, value) <> true) Then
                    Me.AnlagenNummerField = value
                    Me.RaisePropertyChanged("AnlagenNummer")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The XML element name is taken from the member name, ß included, because no Name is
        ''' given. Renaming this property therefore changes the element the serializer expects.
        ''' </summary>
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property AnlagenStraße() As String
            Get
                Return Me.AnlagenStraßeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnlagenStraßeField, value) <> true) Then
                    Me.AnlagenStraßeField = value
                    Me.RaisePropertyChanged("AnlagenStraße")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property AnlagenPLZ() As String
            Get
                Return Me.AnlagenPLZField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnlagenPLZField, value) <> true) Then
                    Me.AnlagenPLZField = value
                    Me.RaisePropertyChanged("AnlagenPLZ")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property AnlagenOrt() As String
            Get
                Return Me.AnlagenOrtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnlagenOrtField, value) <> true) Then
                    Me.AnlagenOrtField = value
                    Me.RaisePropertyChanged("AnlagenOrt")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property AnlagenTelefon() As String
            Get
                Return Me.AnlagenTelefonField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnlagenTelefonField, value) <> true) Then
                    Me.AnlagenTelefonField = value
                    Me.RaisePropertyChanged("AnlagenTelefon")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property AnlagenKontaktperson() As String
            Get
                Return Me.AnlagenKontaktpersonField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnlagenKontaktpersonField, value) <> true) Then
                    Me.AnlagenKontaktpersonField = value
                    Me.RaisePropertyChanged("AnlagenKontaktperson")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Property LieferDatum() As String
            Get
                Return Me.LieferDatumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LieferDatumField, value) <> true) Then
                    Me.LieferDatumField = value
                    Me.RaisePropertyChanged("LieferDatum")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Property LieferZeit() As String
            Get
                Return Me.LieferZeitField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LieferZeitField, value) <> true) Then
                    Me.LieferZeitField = value
                    Me.RaisePropertyChanged("LieferZeit")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public Property AuftragsBemerkung() As String
            Get
                Return Me.AuftragsBemerkungField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AuftragsBemerkungField, value) <> true) Then
                    Me.AuftragsBemerkungField = value
                    Me.RaisePropertyChanged("AuftragsBemerkung")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public Property BestellNummer() As String
            Get
                Return Me.BestellNummerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BestellNummerField, value) <> true) Then
                    Me.BestellNummerField = value
                    Me.RaisePropertyChanged("BestellNummer")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 18 places Status after all the string members. Because it is required, a reply
        ''' lacking it cannot be read.
        ''' </summary>
        <DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property Status() As Quatero.Service.EvrovanAuftragService.StatusOption
            Get
                Return Me.StatusField
            End Get
            Set
                If (Me.StatusField.Equals(value) <> true) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The last member in order. Date.Equals compares ticks only, so assigning an equal instant
        ''' that differs only in Kind raises no event and keeps the old Kind.
        ''' </summary>
        <DataMemberAttribute(IsRequired:=true, Order:=19)>  _
        Public Property ErstellDatum() As Date
            Get
                Return Me.ErstellDatumField
            End Get
            Set
                If (Me.ErstellDatumField.Equals(value) <> true) Then
                    Me.ErstellDatumField = value
                    Me.RaisePropertyChanged("ErstellDatum")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by each Auftrag setter once the new value is stored.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Works the same way as the helper in ResultGetAuftrage; each class has its own copy
        ''' because neither shares a base beyond Object.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Error-only response. ErrCode is required and always written, while ErrText is optional.
    ''' Neither has an Order, so they are written alphabetically: ErrCode, then ErrText.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ResultBase", [Namespace]:="http://quatero.de/")>  _
    Public Class ResultBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private ErrCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrTextField As String
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Without an Order, this is positioned by name rather than after other members, which
        ''' differs from the Order 2 used in ResultGetAuftrage.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Request body built from plain public fields instead of notifying properties. EditorBrowsable
    ''' Advanced hides it from default IntelliSense lists. Members are written in Order 0 to 3, and
    ''' no Name is given, so the contract type name comes from the class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://quatero.de/")>  _
    Public Class GetAuftraegeCountRequestBody
        
        ''' <summary>
        ''' The three string fields use EmitDefaultValue false, so a Nothing value is omitted
        ''' entirely rather than sent as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public EvrovanMandant As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public BenutzerName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Passwort As String
        
        ''' <summary>
        ''' Filter keeps the default EmitDefaultValue, so it is always written, even when it holds
        ''' the enum's default value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Filter As Quatero.Service.EvrovanAuftragService.StatusFilter
        
        ''' <summary>
        ''' Leaves every field at Nothing or the enum default; callers can then assign the public
        ''' fields directly.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameters have the same names as the fields, and VB names are case-insensitive, so
        ''' the Me. qualifier is what stores each value into the field. Without it, each parameter
        ''' would be assigned to itself.
        ''' </summary>
        Public Sub New(ByVal EvrovanMandant As String, ByVal BenutzerName As String, ByVal Passwort As String, ByVal Filter As Quatero.Service.EvrovanAuftragService.StatusFilter)
            MyBase.New
            Me.EvrovanMandant = EvrovanMandant
            Me.BenutzerName = BenutzerName
            Me.Passwort = Passwort
            Me.Filter = Filter
        End Sub
    End Class
    
    ''' <summary>
    ''' Same fields and order as GetAuftraegeCountRequestBody. Only the class name differs, and the
    ''' serializer uses it as the contract type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://quatero.de/")>  _
    Public Class GetAuftraegeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public EvrovanMandant As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public BenutzerName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Passwort As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Filter As Quatero.Service.EvrovanAuftragService.StatusFilter
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets all four fields at once; Me. is needed for the same shadowing reason as in the
        ''' other request bodies.
        ''' </summary>
        Public Sub New(ByVal EvrovanMandant As String, ByVal BenutzerName As String, ByVal Passwort As String, ByVal Filter As Quatero.Service.EvrovanAuftragService.StatusFilter)
            MyBase.New
            Me.EvrovanMandant = EvrovanMandant
            Me.BenutzerName = BenutzerName
            Me.Passwort = Passwort
            Me.Filter = Filter
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the same credential fields as the other request bodies, with the integer
    ''' BisAuftragsID in place of a status filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://quatero.de/")>  _
    Public Class SetAuftraegeEingegangenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public EvrovanMandant As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public BenutzerName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Passwort As String
        
        ''' <summary>
        ''' Always written, 0 included, because EmitDefaultValue is not turned off for this field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public BisAuftragsID As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets all four fields; as in the other bodies, Me. is required because the parameters
        ''' shadow the fields.
        ''' </summary>
        Public Sub New(ByVal EvrovanMandant As String, ByVal BenutzerName As String, ByVal Passwort As String, ByVal BisAuftragsID As Integer)
            MyBase.New
            Me.EvrovanMandant = EvrovanMandant
            Me.BenutzerName = BenutzerName
            Me.Passwort = Passwort
            Me.BisAuftragsID = BisAuftragsID
        End Sub
    End Class
    
End Namespace
