' Defines the data contracts exchanged with a registration service: Identification describes the
' calling installation, and four result types return an ErrCode with an optional ErrText plus a
' payload. Every class keeps unknown XML elements in ExtensionData, so data from a newer contract
' survives a read-and-write round trip. Every class also raises PropertyChanged from its setters,
' but only when the stored value actually changes. DataMember settings decide which elements must
' be present, which are left out when empty, and their order on the wire. ResultGetKundenModule
' lists the other contracts as known types so the serializer can resolve them inside its untyped
' array.
Namespace EvrovanRegistrierung
    
    ''' <summary>
    ''' Members without an Order are written first, in alphabetical order, followed by the numbered
    ''' ones. The wire order is therefore ApplicationKey, KdNr, KdKey (2), KdComputername (3),
    ''' KdProgrammVersion (4).
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="Identification", [Namespace]:="http://quatero.de/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class Identification
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML elements the contract does not know about. NonSerialized keeps it out of
        ''' classic [Serializable] formatting, so only the data contract serializer carries it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets classic serialization read older streams that lack this field.
        ''' KdNrField has no such mark because it is a required Integer.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ApplicationKeyField As String
        
        Private KdNrField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KdKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KdComputernameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KdProgrammVersionField As String
        
        ''' <summary>
        ''' The data contract serializer fills this while reading and writes its contents back out
        ''' while writing. Browsable(false) hides it from property grids.
        ''' </summary>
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
        ''' With EmitDefaultValue false, a Nothing key is left out of the XML entirely rather than
        ''' written as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property ApplicationKey() As String
            Get
                Return Me.ApplicationKeyField
            End Get
            Set
                ' The comparison is by reference, not content. A different string instance with
                ' the same text still counts as a change and raises the event, while assigning the
                ' same instance or Nothing twice raises nothing.
                If (Object.ReferenceEquals(Me.ApplicationKeyField, value) <> true) Then
                    Me.ApplicationKeyField = value
                    Me.RaisePropertyChanged("ApplicationKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired means reading fails if the element is missing. The value is always written,
        ''' even 0, because EmitDefaultValue keeps its default of true.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property KdNr() As Integer
            Get
                Return Me.KdNrField
            End Get
            Set
                ' Integer Equals compares values, so setting 42 over 42 raises no event, while 42
                ' over 0 raises one for "KdNr".
                If (Me.KdNrField.Equals(value) <> true) Then
                    Me.KdNrField = value
                    Me.RaisePropertyChanged("KdNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places this after the two unordered members. Setter events follow the reference
        ''' rule used for ApplicationKey.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property KdKey() As String
            Get
                Return Me.KdKeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KdKeyField, value) <> true) Then
                    Me.KdKeyField = value
                    Me.RaisePropertyChanged("KdKey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property KdComputername() As String
            Get
                Return Me.KdComputernameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KdComputernameField, value) <> true) Then
                    Me.KdComputernameField = value
                    Me.RaisePropertyChanged("KdComputername")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property KdProgrammVersion() As String
            Get
                Return Me.KdProgrammVersionField
            End Get
            Set
                ' A new version string with identical text still raises PropertyChanged, because
                ' only the reference is compared.
                If (Object.ReferenceEquals(Me.KdProgrammVersionField, value) <> true) Then
                    Me.KdProgrammVersionField = value
                    Me.RaisePropertyChanged("KdProgrammVersion")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Subscribers receive the literal property name passed by each setter, so renaming a
        ''' property without changing its string would send a stale name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when there are no subscribers, so setters are cheap on objects
        ''' nobody observes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Neither member has an Order, so ErrCode is written before ErrText alphabetically. ErrCode
    ''' must always arrive, while ErrText is dropped when Nothing.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ResultGetStatus", [Namespace]:="http://quatero.de/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class ResultGetStatus
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' As a required Integer, it needs no OptionalField mark; a missing ErrCode element fails
        ''' the read instead.
        ''' </summary>
        Private ErrCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrTextField As String
        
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
        Public Property ErrCode() As Integer
            Get
                Return Me.ErrCodeField
            End Get
            Set
                ' Assigning the same code twice, such as 0 then 0, raises no event.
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
    ''' RegistrationKey has no Order, so it is written first, followed by ErrCode (1) and ErrText
    ''' (2). All three are reported through the same change-only events.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ResultGetInformation", [Namespace]:="http://quatero.de/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class ResultGetInformation
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegistrationKeyField As String
        
        Private ErrCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrTextField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property RegistrationKey() As String
            Get
                Return Me.RegistrationKeyField
            End Get
            Set
                ' Reference comparison again applies: a key read anew from a reply is a new
                ' instance and raises the event even if its text is unchanged.
                If (Object.ReferenceEquals(Me.RegistrationKeyField, value) <> true) Then
                    Me.RegistrationKeyField = value
                    Me.RaisePropertyChanged("RegistrationKey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
    ''' Same error pair as the other results, with a byte array payload placed first because it has
    ''' no Order.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ResultGetKundenInformation", [Namespace]:="http://quatero.de/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class ResultGetKundenInformation
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The array is stored as given and not copied, so its contents can change later through
        ''' any other reference to it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KdStreamField() As Byte
        
        Private ErrCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrTextField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property KdStream() As Byte()
            Get
                Return Me.KdStreamField
            End Get
            Set
                ' Only replacing the array raises PropertyChanged. Changing its elements in place
                ' raises nothing, and an equal-content but different array still raises the event.
                If (Object.ReferenceEquals(Me.KdStreamField, value) <> true) Then
                    Me.KdStreamField = value
                    Me.RaisePropertyChanged("KdStream")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
    ''' The KnownType list lets the serializer resolve Identification, the other three results and
    ''' ArrayOfAnyType when they appear as untyped items. A type missing from this list would fail
    ''' to deserialize inside KdModuleStreams.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ResultGetKundenModule", [Namespace]:="http://quatero.de/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(Identification)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ResultGetStatus)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ResultGetInformation)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ResultGetKundenInformation)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ArrayOfAnyType))>  _
    Public Class ResultGetKundenModule
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Typed as ArrayOfAnyType, so its items can be any of the known types declared on this
        ''' class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KdModuleStreamsField As ArrayOfAnyType
        
        Private ErrCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrTextField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property KdModuleStreams() As ArrayOfAnyType
            Get
                Return Me.KdModuleStreamsField
            End Get
            Set
                ' Replacing the collection object raises the event; changes made inside the
                ' existing collection do not.
                If (Object.ReferenceEquals(Me.KdModuleStreamsField, value) <> true) Then
                    Me.KdModuleStreamsField = value
                    Me.RaisePropertyChanged("KdModuleStreams")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Ordered after KdModuleStreams, which has no Order. Required, so a reply without ErrCode
        ''' cannot be read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property ErrText() As String
            Get
                Return Me.ErrTextField
            End Get
            Set
                ' ErrText may legitimately be Nothing, since EmitDefaultValue false means an
                ' absent element reads back as Nothing.
                If (Object.ReferenceEquals(Me.ErrTextField, value) <> true) Then
                    Me.ErrTextField = value
                    Me.RaisePropertyChanged("ErrText")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class declares its own copy of this helper and event, so nothing is shared between
        ''' the contract types.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
