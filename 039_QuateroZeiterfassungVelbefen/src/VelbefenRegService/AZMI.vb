' Defines AZMI, a data contract that carries one record as flat properties across a serialization
' boundary. It holds an integer AZMNr and 84 optional B and E string slots: MFZ for indices 1 to
' 4, MOZ for 5 and 6, then DIZ, MIZ, DOZ, FRZ, SZ and SFZ for 1 to 6 each. Each index also has a
' required integer P slot, followed by blocks of Tag, Beg, End and Pau strings plus a Double Std
' under the prefixes Mo, Di, Mi, Do, Fr, Sa and So, and finally a Name. Every property except
' ExtensionData stores into its private field and then calls RaisePropertyChanged, but only when
' the new value differs. DataContractSerializer reads and writes the properties by the names,
' order and required flags in the DataMember attributes, and keeps unknown elements in
' ExtensionData. The Serializable attribute lets formatter-based serializers copy the private
' fields directly instead.
Imports System.Runtime.Serialization

Namespace VelbefenRegService
    
    ''' <summary>
    ''' The contract name is fixed to AZMI and the contract namespace is set explicitly, so the wire
    ''' identity stays the same even if the CLR class or namespace is renamed. DebuggerStepThrough
    ''' makes the debugger step over these accessors rather than into them. Serializable opts the
    ''' private fields into formatter-based serialization, independent of the DataMember attributes
    ''' that drive DataContractSerializer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AZMI", [Namespace]:="http://www.service.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class AZMI
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Marked NonSerialized, so formatter-based serialization skips it and it comes back as
        ''' Nothing after such a round trip. Any unknown elements captured by an earlier
        ''' DataContractSerializer read are then lost on that path. DataContractSerializer does not
        ''' use this field directly; it reads and writes unknown members through the ExtensionData
        ''' property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backing store for the required AZMNr member; an Integer defaults to 0. Unlike the string
        ''' fields it has no OptionalField attribute, so a formatter stream written without this
        ''' field is rejected on deserialization instead of leaving it at 0.
        ''' </summary>
        Private AZMNrField As Integer
        
        ''' <summary>
        ''' All 84 B and E string fields carry OptionalField, so a formatter stream that lacks any
        ''' of them still deserializes. The missing ones simply stay Nothing. The same tolerance
        ''' applies to the Tag, Beg, End, Pau and Name fields further down, but not to the Integer
        ''' and Double fields.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MFZ1BField As String
        
        ''' <summary>
        ''' Pairs with MFZ1BField at index 1. In this class every index under a prefix owns exactly
        ''' one B field, one E field and, further down, one P field, so adding an index means adding
        ''' all three plus their properties.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MFZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MFZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MFZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MFZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MFZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MFZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MFZ4EField As String
        
        ''' <summary>
        ''' The prefix switches from MFZ to MOZ here while the index keeps counting at 5. Indices 1
        ''' to 6 of this first run are therefore split over two prefixes, whereas DIZ, MIZ, DOZ,
        ''' FRZ, SZ and SFZ each use a single prefix for 1 to 6. Code that builds property names
        ''' from a prefix and an index must handle this switch.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ6EField As String
        
        ''' <summary>
        ''' First field of the DIZ run. Its property is the first member with an explicit DataMember
        ''' Order, which puts DIZ and every later string slot after the unordered MFZ and MOZ slots
        ''' on the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ1BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ6EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ1BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ6EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ1BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ6EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ1BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ6EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ1BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ6EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ1BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ6BField As String
        
        ''' <summary>
        ''' Last of the 84 optional string slot fields. The fields that follow are Integers without
        ''' OptionalField, so formatter streams must contain every one of them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ6EField As String
        
        ''' <summary>
        ''' First of 42 Integer P fields, one per index slot, declared in the same prefix and index
        ''' sequence as the B and E fields. Each starts at 0 and has no OptionalField attribute.
        ''' </summary>
        Private MFZ1PField As Integer
        
        Private MFZ2PField As Integer
        
        Private MFZ3PField As Integer
        
        Private MFZ4PField As Integer
        
        ''' <summary>
        ''' The MFZ to MOZ prefix switch at index 5 is repeated for the P fields, matching the B and
        ''' E fields above.
        ''' </summary>
        Private MOZ5PField As Integer
        
        Private MOZ6PField As Integer
        
        Private DIZ1PField As Integer
        
        Private DIZ2PField As Integer
        
        Private DIZ3PField As Integer
        
        Private DIZ4PField As Integer
        
        Private DIZ5PField As Integer
        
        Private DIZ6PField As Integer
        
        Private MIZ1PField As Integer
        
        Private MIZ2PField As Integer
        
        Private MIZ3PField As Integer
        
        Private MIZ4PField As Integer
        
        Private MIZ5PField As Integer
        
        Private MIZ6PField As Integer
        
        Private DOZ1PField As Integer
        
        Private DOZ2PField As Integer
        
        Private DOZ3PField As Integer
        
        Private DOZ4PField As Integer
        
        Private DOZ5PField As Integer
        
        Private DOZ6PField As Integer
        
        Private FRZ1PField As Integer
        
        Private FRZ2PField As Integer
        
        Private FRZ3PField As Integer
        
        Private FRZ4PField As Integer
        
        Private FRZ5PField As Integer
        
        Private FRZ6PField As Integer
        
        Private SZ1PField As Integer
        
        Private SZ2PField As Integer
        
        Private SZ3PField As Integer
        
        Private SZ4PField As Integer
        
        Private SZ5PField As Integer
        
        Private SZ6PField As Integer
        
        Private SFZ1PField As Integer
        
        Private SFZ2PField As Integer
        
        Private SFZ3PField As Integer
        
        Private SFZ4PField As Integer
        
        Private SFZ5PField As Integer
        
        ''' <summary>
        ''' Last P field. Its property takes DataMember Order 126, the highest of the P slots,
        ''' directly before the Mo block.
        ''' </summary>
        Private SFZ6PField As Integer
        
        ''' <summary>
        ''' Start of the Mo block of four optional strings and one Double. The same five-field shape
        ''' repeats for Di, Mi, Do, Fr, Sa and So in that order.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MoTagField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MoBegField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MoEndField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MoPauField As String
        
        ''' <summary>
        ''' The Std fields are Doubles without OptionalField. Like the P Integers, a formatter
        ''' stream must contain them, and their DataMember properties are marked IsRequired.
        ''' </summary>
        Private MoStdField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiTagField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiBegField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiEndField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiPauField As String
        
        Private DiStdField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MiTagField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MiBegField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MiEndField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MiPauField As String
        
        Private MiStdField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DoTagField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DoBegField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DoEndField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DoPauField As String
        
        Private DoStdField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FrTagField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FrBegField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FrEndField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FrPauField As String
        
        Private FrStdField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SaTagField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SaBegField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SaEndField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SaPauField As String
        
        Private SaStdField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SoTagField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SoBegField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SoEndField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SoPauField As String
        
        Private SoStdField As Double
        
        ''' <summary>
        ''' Name is the only member outside the slot and block patterns. It is an optional string,
        ''' and its property has the highest DataMember Order in the class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        ''' <summary>
        ''' Browsable(false) hides this from property grids and designers. DataContractSerializer
        ''' puts elements it does not recognise here while reading and writes them back out when
        ''' serializing the same instance. A record received from a peer with extra members can
        ''' therefore be passed on without losing them. Unlike the other properties, assigning it
        ''' raises no PropertyChanged.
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
        ''' Marked IsRequired and given no Order. DataContractSerializer writes members without an
        ''' Order first, sorted by ordinal name, so AZMNr ('A') comes before the twelve MFZ and MOZ
        ''' strings. If the element is missing when reading, deserialization fails instead of
        ''' leaving 0. EmitDefaultValue keeps its default, so a value of 0 is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property AZMNr() As Integer
            Get
                Return Me.AZMNrField
            End Get
            Set
                ' Integer.Equals compares by value. If AZMNr is 7 and 7 is assigned, nothing is
                ' stored and no event is raised. Assigning 8 stores 8 and raises PropertyChanged
                ' with the name "AZMNr". Repeated assignments of the same number therefore cost no
                ' listener work.
                If (Me.AZMNrField.Equals(value) <> true) Then
                    Me.AZMNrField = value
                    Me.RaisePropertyChanged("AZMNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false means a Nothing value is left out of the XML entirely, while any
        ''' non-Nothing string is written. Because there is no Order, this is one of the 13
        ''' unordered members, written after AZMNr in ordinal order: MFZ1B, MFZ1E, MFZ2B and so on
        ''' up to MFZ4E, then MOZ5B through MOZ6E. No property name is given, so the element name is
        ''' the property name, and renaming the property changes the wire contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MFZ1B() As String
            Get
                Return Me.MFZ1BField
            End Get
            Set
                ' Strings are compared by reference, not content. Assigning the very instance
                ' already stored does nothing, and Nothing over Nothing raises nothing. A
                ' different string object with the same characters counts as a change, so it is
                ' stored and PropertyChanged fires even though the text is unchanged. Listeners
                ' must tolerate such repeat notifications.
                If (Object.ReferenceEquals(Me.MFZ1BField, value) <> true) Then
                    ' The field is written before the event is raised, so a handler that reads
                    ' MFZ1B back inside the PropertyChanged callback already sees the new value.
                    Me.MFZ1BField = value
                    Me.RaisePropertyChanged("MFZ1B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' In ordinal order "MFZ1E" sorts after "MFZ1B" ('E' after 'B') and before "MFZ2B" ('1'
        ''' before '2'). That keeps each index's B and E adjacent on the wire even without an
        ''' explicit Order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MFZ1E() As String
            Get
                Return Me.MFZ1EField
            End Get
            Set
                ' Same reference test as the other string setters. Setting the slot to Nothing
                ' when it holds text raises PropertyChanged, and on the next serialization the
                ' element disappears because of EmitDefaultValue false.
                If (Object.ReferenceEquals(Me.MFZ1EField, value) <> true) Then
                    Me.MFZ1EField = value
                    Me.RaisePropertyChanged("MFZ1E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Index 2 of the unordered run. Its position on the wire is derived only from the name
        ''' sort, so inserting a new unordered member whose name sorts between existing ones shifts
        ''' every later unordered element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MFZ2B() As String
            Get
                Return Me.MFZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MFZ2BField, value) <> true) Then
                    Me.MFZ2BField = value
                    Me.RaisePropertyChanged("MFZ2B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MFZ2E() As String
            Get
                Return Me.MFZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MFZ2EField, value) <> true) Then
                    Me.MFZ2EField = value
                    Me.RaisePropertyChanged("MFZ2E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MFZ3B() As String
            Get
                Return Me.MFZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MFZ3BField, value) <> true) Then
                    Me.MFZ3BField = value
                    Me.RaisePropertyChanged("MFZ3B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MFZ3E() As String
            Get
                Return Me.MFZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MFZ3EField, value) <> true) Then
                    Me.MFZ3EField = value
                    Me.RaisePropertyChanged("MFZ3E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Last MFZ slot. "MFZ4B" and "MFZ4E" still sort before the MOZ slots because 'F' precedes
        ''' 'O', so the index sequence 1 to 6 is also the wire sequence across the prefix switch.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MFZ4B() As String
            Get
                Return Me.MFZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MFZ4BField, value) <> true) Then
                    Me.MFZ4BField = value
                    Me.RaisePropertyChanged("MFZ4B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MFZ4E() As String
            Get
                Return Me.MFZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MFZ4EField, value) <> true) Then
                    Me.MFZ4EField = value
                    Me.RaisePropertyChanged("MFZ4E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Index 5 continues under the MOZ prefix. Without an Order it sorts after all MFZ members
        ''' and before any other unordered name, matching the field and P-slot numbering.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ5B() As String
            Get
                Return Me.MOZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ5BField, value) <> true) Then
                    Me.MOZ5BField = value
                    Me.RaisePropertyChanged("MOZ5B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ5E() As String
            Get
                Return Me.MOZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ5EField, value) <> true) Then
                    Me.MOZ5EField = value
                    Me.RaisePropertyChanged("MOZ5E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ6B() As String
            Get
                Return Me.MOZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ6BField, value) <> true) Then
                    Me.MOZ6BField = value
                    Me.RaisePropertyChanged("MOZ6B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Last of the 13 unordered members (AZMNr plus 12 MFZ and MOZ strings). On the wire it is
        ''' followed directly by DIZ1B, the first member with an explicit Order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ6E() As String
            Get
                Return Me.MOZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ6EField, value) <> true) Then
                    Me.MOZ6EField = value
                    Me.RaisePropertyChanged("MOZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Members with an Order are written after all unordered ones, in ascending Order, so DIZ1B
        ''' is the 14th element. DataContractSerializer reads elements in this sequence. An element
        ''' arriving out of place is not matched to its property; it is treated as unknown and ends
        ''' up in ExtensionData, and a required member met that way makes the read fail.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property DIZ1B() As String
            Get
                Return Me.DIZ1BField
            End Get
            Set
                ' Reference comparison again: a string freshly built at runtime (concatenated or
                ' parsed) is a new instance, so it raises PropertyChanged even if its text equals
                ' the stored value.
                If (Object.ReferenceEquals(Me.DIZ1BField, value) <> true) Then
                    Me.DIZ1BField = value
                    Me.RaisePropertyChanged("DIZ1B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' For the DIZ run the Orders follow B = 11 + 2 × index and E = B + 1. For index 1 this
        ''' gives 13 and 14, for index 3 (DIZ3B) 17 and 18, and for index 6 23 and 24.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Property DIZ1E() As String
            Get
                Return Me.DIZ1EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ1EField, value) <> true) Then
                    Me.DIZ1EField = value
                    Me.RaisePropertyChanged("DIZ1E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Property DIZ2B() As String
            Get
                Return Me.DIZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ2BField, value) <> true) Then
                    Me.DIZ2BField = value
                    Me.RaisePropertyChanged("DIZ2B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public Property DIZ2E() As String
            Get
                Return Me.DIZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ2EField, value) <> true) Then
                    Me.DIZ2EField = value
                    Me.RaisePropertyChanged("DIZ2E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DIZ3B at Order 17 sits between DIZ2E (16) and DIZ3E (18). Changing any single Order
        ''' value in this run reorders the XML and breaks peers that expect the current sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public Property DIZ3B() As String
            Get
                Return Me.DIZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ3BField, value) <> true) Then
                    Me.DIZ3BField = value
                    Me.RaisePropertyChanged("DIZ3B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=18)>  _
        Public Property DIZ3E() As String
            Get
                Return Me.DIZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ3EField, value) <> true) Then
                    Me.DIZ3EField = value
                    Me.RaisePropertyChanged("DIZ3E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public Property DIZ4B() As String
            Get
                Return Me.DIZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ4BField, value) <> true) Then
                    Me.DIZ4BField = value
                    Me.RaisePropertyChanged("DIZ4B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=20)>  _
        Public Property DIZ4E() As String
            Get
                Return Me.DIZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ4EField, value) <> true) Then
                    Me.DIZ4EField = value
                    Me.RaisePropertyChanged("DIZ4E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
        Public Property DIZ5B() As String
            Get
                Return Me.DIZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ5BField, value) <> true) Then
                    Me.DIZ5BField = value
                    Me.RaisePropertyChanged("DIZ5B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=22)>  _
        Public Property DIZ5E() As String
            Get
                Return Me.DIZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ5EField, value) <> true) Then
                    Me.DIZ5EField = value
                    Me.RaisePropertyChanged("DIZ5E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DIZ6B at Order 23. Together with DIZ6E at 24 it closes the DIZ run; MIZ1B continues at
        ''' 25 with no gaps.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=23)>  _
        Public Property DIZ6B() As String
            Get
                Return Me.DIZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ6BField, value) <> true) Then
                    Me.DIZ6BField = value
                    Me.RaisePropertyChanged("DIZ6B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=24)>  _
        Public Property DIZ6E() As String
            Get
                Return Me.DIZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ6EField, value) <> true) Then
                    Me.DIZ6EField = value
                    Me.RaisePropertyChanged("DIZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Start of the MIZ run. Across the ordered runs DIZ, MIZ, DOZ, FRZ, SZ and SFZ (positions
        ''' 0 to 5), B = 13 + 12 × position + 2 × (index − 1) and E = B + 1. MIZ is position 1, so
        ''' MIZ1B = 13 + 12 + 0 = 25 and MIZ6E = 25 + 10 + 1 = 36.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=25)>  _
        Public Property MIZ1B() As String
            Get
                Return Me.MIZ1BField
            End Get
            Set
                ' A handler subscribed to PropertyChanged runs synchronously inside this setter,
                ' on the caller's thread, before the assignment statement returns.
                If (Object.ReferenceEquals(Me.MIZ1BField, value) <> true) Then
                    Me.MIZ1BField = value
                    Me.RaisePropertyChanged("MIZ1B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=26)>  _
        Public Property MIZ1E() As String
            Get
                Return Me.MIZ1EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ1EField, value) <> true) Then
                    Me.MIZ1EField = value
                    Me.RaisePropertyChanged("MIZ1E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=27)>  _
        Public Property MIZ2B() As String
            Get
                Return Me.MIZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ2BField, value) <> true) Then
                    Me.MIZ2BField = value
                    Me.RaisePropertyChanged("MIZ2B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=28)>  _
        Public Property MIZ2E() As String
            Get
                Return Me.MIZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ2EField, value) <> true) Then
                    Me.MIZ2EField = value
                    Me.RaisePropertyChanged("MIZ2E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=29)>  _
        Public Property MIZ3B() As String
            Get
                Return Me.MIZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ3BField, value) <> true) Then
                    Me.MIZ3BField = value
                    Me.RaisePropertyChanged("MIZ3B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=30)>  _
        Public Property MIZ3E() As String
            Get
                Return Me.MIZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ3EField, value) <> true) Then
                    Me.MIZ3EField = value
                    Me.RaisePropertyChanged("MIZ3E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MIZ4B, Order 31 by the run formula: 13 + 12 + 2 × 3 = 31.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=31)>  _
        Public Property MIZ4B() As String
            Get
                Return Me.MIZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ4BField, value) <> true) Then
                    Me.MIZ4BField = value
                    Me.RaisePropertyChanged("MIZ4B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=32)>  _
        Public Property MIZ4E() As String
            Get
                Return Me.MIZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ4EField, value) <> true) Then
                    Me.MIZ4EField = value
                    Me.RaisePropertyChanged("MIZ4E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=33)>  _
        Public Property MIZ5B() As String
            Get
                Return Me.MIZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ5BField, value) <> true) Then
                    Me.MIZ5BField = value
                    Me.RaisePropertyChanged("MIZ5B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=34)>  _
        Public Property MIZ5E() As String
            Get
                Return Me.MIZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ5EField, value) <> true) Then
                    Me.MIZ5EField = value
                    Me.RaisePropertyChanged("MIZ5E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=35)>  _
        Public Property MIZ6B() As String
            Get
                Return Me.MIZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ6BField, value) <> true) Then
                    Me.MIZ6BField = value
                    Me.RaisePropertyChanged("MIZ6B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=36)>  _
        Public Property MIZ6E() As String
            Get
                Return Me.MIZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ6EField, value) <> true) Then
                    Me.MIZ6EField = value
                    Me.RaisePropertyChanged("MIZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DOZ run, position 2: DOZ1B = 13 + 24 = 37 and DOZ6E = 37 + 11 = 48.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=37)>  _
        Public Property DOZ1B() As String
            Get
                Return Me.DOZ1BField
            End Get
            Set
                ' As with every string slot, only an assignment of a different reference stores
                ' anything; reading the property never raises an event.
                If (Object.ReferenceEquals(Me.DOZ1BField, value) <> true) Then
                    Me.DOZ1BField = value
                    Me.RaisePropertyChanged("DOZ1B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=38)>  _
        Public Property DOZ1E() As String
            Get
                Return Me.DOZ1EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ1EField, value) <> true) Then
                    Me.DOZ1EField = value
                    Me.RaisePropertyChanged("DOZ1E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=39)>  _
        Public Property DOZ2B() As String
            Get
                Return Me.DOZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ2BField, value) <> true) Then
                    Me.DOZ2BField = value
                    Me.RaisePropertyChanged("DOZ2B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=40)>  _
        Public Property DOZ2E() As String
            Get
                Return Me.DOZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ2EField, value) <> true) Then
                    Me.DOZ2EField = value
                    Me.RaisePropertyChanged("DOZ2E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=41)>  _
        Public Property DOZ3B() As String
            Get
                Return Me.DOZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ3BField, value) <> true) Then
                    Me.DOZ3BField = value
                    Me.RaisePropertyChanged("DOZ3B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=42)>  _
        Public Property DOZ3E() As String
            Get
                Return Me.DOZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ3EField, value) <> true) Then
                    Me.DOZ3EField = value
                    Me.RaisePropertyChanged("DOZ3E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DOZ4B at Order 43, which is 13 + 24 + 6.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=43)>  _
        Public Property DOZ4B() As String
            Get
                Return Me.DOZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ4BField, value) <> true) Then
                    Me.DOZ4BField = value
                    Me.RaisePropertyChanged("DOZ4B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=44)>  _
        Public Property DOZ4E() As String
            Get
                Return Me.DOZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ4EField, value) <> true) Then
                    Me.DOZ4EField = value
                    Me.RaisePropertyChanged("DOZ4E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=45)>  _
        Public Property DOZ5B() As String
            Get
                Return Me.DOZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ5BField, value) <> true) Then
                    Me.DOZ5BField = value
                    Me.RaisePropertyChanged("DOZ5B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=46)>  _
        Public Property DOZ5E() As String
            Get
                Return Me.DOZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ5EField, value) <> true) Then
                    Me.DOZ5EField = value
                    Me.RaisePropertyChanged("DOZ5E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=47)>  _
        Public Property DOZ6B() As String
            Get
                Return Me.DOZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ6BField, value) <> true) Then
                    Me.DOZ6BField = value
                    Me.RaisePropertyChanged("DOZ6B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=48)>  _
        Public Property DOZ6E() As String
            Get
                Return Me.DOZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ6EField, value) <> true) Then
                    Me.DOZ6EField = value
                    Me.RaisePropertyChanged("DOZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FRZ run, position 3: FRZ1B = 13 + 36 = 49, running up to FRZ6E = 60.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=49)>  _
        Public Property FRZ1B() As String
            Get
                Return Me.FRZ1BField
            End Get
            Set
                ' Because the slot is optional on both serializers, a record read without this
                ' element keeps FRZ1B as Nothing and raises no event during the read.
                If (Object.ReferenceEquals(Me.FRZ1BField, value) <> true) Then
                    Me.FRZ1BField = value
                    Me.RaisePropertyChanged("FRZ1B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=50)>  _
        Public Property FRZ1E() As String
            Get
                Return Me.FRZ1EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ1EField, value) <> true) Then
                    Me.FRZ1EField = value
                    Me.RaisePropertyChanged("FRZ1E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=51)>  _
        Public Property FRZ2B() As String
            Get
                Return Me.FRZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ2BField, value) <> true) Then
                    Me.FRZ2BField = value
                    Me.RaisePropertyChanged("FRZ2B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=52)>  _
        Public Property FRZ2E() As String
            Get
                Return Me.FRZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ2EField, value) <> true) Then
                    Me.FRZ2EField = value
                    Me.RaisePropertyChanged("FRZ2E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=53)>  _
        Public Property FRZ3B() As String
            Get
                Return Me.FRZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ3BField, value) <> true) Then
                    Me.FRZ3BField = value
                    Me.RaisePropertyChanged("FRZ3B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=54)>  _
        Public Property FRZ3E() As String
            Get
                Return Me.FRZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ3EField, value) <> true) Then
                    Me.FRZ3EField = value
                    Me.RaisePropertyChanged("FRZ3E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=55)>  _
        Public Property FRZ4B() As String
            Get
                Return Me.FRZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ4BField, value) <> true) Then
                    Me.FRZ4BField = value
                    Me.RaisePropertyChanged("FRZ4B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=56)>  _
        Public Property FRZ4E() As String
            Get
                Return Me.FRZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ4EField, value) <> true) Then
                    Me.FRZ4EField = value
                    Me.RaisePropertyChanged("FRZ4E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FRZ5B at Order 57, which is 13 + 36 + 8.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=57)>  _
        Public Property FRZ5B() As String
            Get
                Return Me.FRZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ5BField, value) <> true) Then
                    Me.FRZ5BField = value
                    Me.RaisePropertyChanged("FRZ5B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=58)>  _
        Public Property FRZ5E() As String
            Get
                Return Me.FRZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ5EField, value) <> true) Then
                    Me.FRZ5EField = value
                    Me.RaisePropertyChanged("FRZ5E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=59)>  _
        Public Property FRZ6B() As String
            Get
                Return Me.FRZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ6BField, value) <> true) Then
                    Me.FRZ6BField = value
                    Me.RaisePropertyChanged("FRZ6B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=60)>  _
        Public Property FRZ6E() As String
            Get
                Return Me.FRZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ6EField, value) <> true) Then
                    Me.FRZ6EField = value
                    Me.RaisePropertyChanged("FRZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SZ run, position 4: SZ1B = 13 + 48 = 61, running up to SZ6E = 72. Note the shorter
        ''' two-letter-plus-index prefix; the element name is exactly "SZ1B".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=61)>  _
        Public Property SZ1B() As String
            Get
                Return Me.SZ1BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ1BField, value) <> true) Then
                    Me.SZ1BField = value
                    Me.RaisePropertyChanged("SZ1B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=62)>  _
        Public Property SZ1E() As String
            Get
                Return Me.SZ1EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ1EField, value) <> true) Then
                    Me.SZ1EField = value
                    Me.RaisePropertyChanged("SZ1E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=63)>  _
        Public Property SZ2B() As String
            Get
                Return Me.SZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ2BField, value) <> true) Then
                    Me.SZ2BField = value
                    Me.RaisePropertyChanged("SZ2B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=64)>  _
        Public Property SZ2E() As String
            Get
                Return Me.SZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ2EField, value) <> true) Then
                    Me.SZ2EField = value
                    Me.RaisePropertyChanged("SZ2E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SZ3B at Order 65, which is 13 + 48 + 4.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=65)>  _
        Public Property SZ3B() As String
            Get
                Return Me.SZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ3BField, value) <> true) Then
                    Me.SZ3BField = value
                    Me.RaisePropertyChanged("SZ3B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=66)>  _
        Public Property SZ3E() As String
            Get
                Return Me.SZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ3EField, value) <> true) Then
                    Me.SZ3EField = value
                    Me.RaisePropertyChanged("SZ3E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=67)>  _
        Public Property SZ4B() As String
            Get
                Return Me.SZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ4BField, value) <> true) Then
                    Me.SZ4BField = value
                    Me.RaisePropertyChanged("SZ4B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=68)>  _
        Public Property SZ4E() As String
            Get
                Return Me.SZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ4EField, value) <> true) Then
                    Me.SZ4EField = value
                    Me.RaisePropertyChanged("SZ4E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=69)>  _
        Public Property SZ5B() As String
            Get
                Return Me.SZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ5BField, value) <> true) Then
                    Me.SZ5BField = value
                    Me.RaisePropertyChanged("SZ5B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=70)>  _
        Public Property SZ5E() As String
            Get
                Return Me.SZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ5EField, value) <> true) Then
                    Me.SZ5EField = value
                    Me.RaisePropertyChanged("SZ5E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=71)>  _
        Public Property SZ6B() As String
            Get
                Return Me.SZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ6BField, value) <> true) Then
                    Me.SZ6BField = value
                    Me.RaisePropertyChanged("SZ6B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=72)>  _
        Public Property SZ6E() As String
            Get
                Return Me.SZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ6EField, value) <> true) Then
                    Me.SZ6EField = value
                    Me.RaisePropertyChanged("SZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SFZ run, position 5: SFZ1B = 13 + 60 = 73, running up to SFZ6E = 84.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=73)>  _
        Public Property SFZ1B() As String
            Get
                Return Me.SFZ1BField
            End Get
            Set
                ' The event argument carries the literal name "SFZ1B". If the property is renamed,
                ' this string must be changed to match, or bindings listening for the new name
                ' will not refresh.
                If (Object.ReferenceEquals(Me.SFZ1BField, value) <> true) Then
                    Me.SFZ1BField = value
                    Me.RaisePropertyChanged("SFZ1B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=74)>  _
        Public Property SFZ1E() As String
            Get
                Return Me.SFZ1EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ1EField, value) <> true) Then
                    Me.SFZ1EField = value
                    Me.RaisePropertyChanged("SFZ1E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=75)>  _
        Public Property SFZ2B() As String
            Get
                Return Me.SFZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ2BField, value) <> true) Then
                    Me.SFZ2BField = value
                    Me.RaisePropertyChanged("SFZ2B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=76)>  _
        Public Property SFZ2E() As String
            Get
                Return Me.SFZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ2EField, value) <> true) Then
                    Me.SFZ2EField = value
                    Me.RaisePropertyChanged("SFZ2E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=77)>  _
        Public Property SFZ3B() As String
            Get
                Return Me.SFZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ3BField, value) <> true) Then
                    Me.SFZ3BField = value
                    Me.RaisePropertyChanged("SFZ3B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=78)>  _
        Public Property SFZ3E() As String
            Get
                Return Me.SFZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ3EField, value) <> true) Then
                    Me.SFZ3EField = value
                    Me.RaisePropertyChanged("SFZ3E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=79)>  _
        Public Property SFZ4B() As String
            Get
                Return Me.SFZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ4BField, value) <> true) Then
                    Me.SFZ4BField = value
                    Me.RaisePropertyChanged("SFZ4B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=80)>  _
        Public Property SFZ4E() As String
            Get
                Return Me.SFZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ4EField, value) <> true) Then
                    Me.SFZ4EField = value
                    Me.RaisePropertyChanged("SFZ4E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=81)>  _
        Public Property SFZ5B() As String
            Get
                Return Me.SFZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ5BField, value) <> true) Then
                    Me.SFZ5BField = value
                    Me.RaisePropertyChanged("SFZ5B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=82)>  _
        Public Property SFZ5E() As String
            Get
                Return Me.SFZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ5EField, value) <> true) Then
                    Me.SFZ5EField = value
                    Me.RaisePropertyChanged("SFZ5E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=83)>  _
        Public Property SFZ6B() As String
            Get
                Return Me.SFZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ6BField, value) <> true) Then
                    Me.SFZ6BField = value
                    Me.RaisePropertyChanged("SFZ6B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SFZ6E, Order 84, is the last string slot. Every ordered string slot from DIZ1B to here
        ''' fills Orders 13 to 84 without gaps, 72 members in all.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=84)>  _
        Public Property SFZ6E() As String
            Get
                Return Me.SFZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ6EField, value) <> true) Then
                    Me.SFZ6EField = value
                    Me.RaisePropertyChanged("SFZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the MFZ B and E strings, which have no Order, the P slots all carry explicit
        ''' Orders. MFZ1P is therefore written at 85, long after MFZ1B near the start of the
        ''' document. IsRequired means an incoming record without this element fails to deserialize,
        ''' and 0 is written out like any other value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=85)>  _
        Public Property MFZ1P() As Integer
            Get
                Return Me.MFZ1PField
            End Get
            Set
                ' Value comparison on Integer: setting MFZ1P from 0 to 0 is ignored, while 0 to 3
                ' stores 3 and raises "MFZ1P".
                If (Me.MFZ1PField.Equals(value) <> true) Then
                    Me.MFZ1PField = value
                    Me.RaisePropertyChanged("MFZ1P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The P Orders run 85 + 6 × run + (index − 1), where the runs are MFZ/MOZ, DIZ, MIZ, DOZ,
        ''' FRZ, SZ, SFZ (0 to 6). For MFZ2P that is 85 + 0 + 1 = 86.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=86)>  _
        Public Property MFZ2P() As Integer
            Get
                Return Me.MFZ2PField
            End Get
            Set
                If (Me.MFZ2PField.Equals(value) <> true) Then
                    Me.MFZ2PField = value
                    Me.RaisePropertyChanged("MFZ2P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=87)>  _
        Public Property MFZ3P() As Integer
            Get
                Return Me.MFZ3PField
            End Get
            Set
                If (Me.MFZ3PField.Equals(value) <> true) Then
                    Me.MFZ3PField = value
                    Me.RaisePropertyChanged("MFZ3P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=88)>  _
        Public Property MFZ4P() As Integer
            Get
                Return Me.MFZ4PField
            End Get
            Set
                If (Me.MFZ4PField.Equals(value) <> true) Then
                    Me.MFZ4PField = value
                    Me.RaisePropertyChanged("MFZ4P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MOZ5P continues the first run at Order 89 right after MFZ4P at 88, mirroring the MFZ to
        ''' MOZ prefix switch of the string slots.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=89)>  _
        Public Property MOZ5P() As Integer
            Get
                Return Me.MOZ5PField
            End Get
            Set
                If (Me.MOZ5PField.Equals(value) <> true) Then
                    Me.MOZ5PField = value
                    Me.RaisePropertyChanged("MOZ5P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=90)>  _
        Public Property MOZ6P() As Integer
            Get
                Return Me.MOZ6PField
            End Get
            Set
                If (Me.MOZ6PField.Equals(value) <> true) Then
                    Me.MOZ6PField = value
                    Me.RaisePropertyChanged("MOZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DIZ1P opens run 1 of the P slots: 85 + 6 + 0 = 91.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=91)>  _
        Public Property DIZ1P() As Integer
            Get
                Return Me.DIZ1PField
            End Get
            Set
                If (Me.DIZ1PField.Equals(value) <> true) Then
                    Me.DIZ1PField = value
                    Me.RaisePropertyChanged("DIZ1P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=92)>  _
        Public Property DIZ2P() As Integer
            Get
                Return Me.DIZ2PField
            End Get
            Set
                If (Me.DIZ2PField.Equals(value) <> true) Then
                    Me.DIZ2PField = value
                    Me.RaisePropertyChanged("DIZ2P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=93)>  _
        Public Property DIZ3P() As Integer
            Get
                Return Me.DIZ3PField
            End Get
            Set
                If (Me.DIZ3PField.Equals(value) <> true) Then
                    Me.DIZ3PField = value
                    Me.RaisePropertyChanged("DIZ3P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=94)>  _
        Public Property DIZ4P() As Integer
            Get
                Return Me.DIZ4PField
            End Get
            Set
                If (Me.DIZ4PField.Equals(value) <> true) Then
                    Me.DIZ4PField = value
                    Me.RaisePropertyChanged("DIZ4P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=95)>  _
        Public Property DIZ5P() As Integer
            Get
                Return Me.DIZ5PField
            End Get
            Set
                If (Me.DIZ5PField.Equals(value) <> true) Then
                    Me.DIZ5PField = value
                    Me.RaisePropertyChanged("DIZ5P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=96)>  _
        Public Property DIZ6P() As Integer
            Get
                Return Me.DIZ6PField
            End Get
            Set
                If (Me.DIZ6PField.Equals(value) <> true) Then
                    Me.DIZ6PField = value
                    Me.RaisePropertyChanged("DIZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MIZ1P, run 2: 85 + 12 = 97.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=97)>  _
        Public Property MIZ1P() As Integer
            Get
                Return Me.MIZ1PField
            End Get
            Set
                If (Me.MIZ1PField.Equals(value) <> true) Then
                    Me.MIZ1PField = value
                    Me.RaisePropertyChanged("MIZ1P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=98)>  _
        Public Property MIZ2P() As Integer
            Get
                Return Me.MIZ2PField
            End Get
            Set
                If (Me.MIZ2PField.Equals(value) <> true) Then
                    Me.MIZ2PField = value
                    Me.RaisePropertyChanged("MIZ2P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=99)>  _
        Public Property MIZ3P() As Integer
            Get
                Return Me.MIZ3PField
            End Get
            Set
                If (Me.MIZ3PField.Equals(value) <> true) Then
                    Me.MIZ3PField = value
                    Me.RaisePropertyChanged("MIZ3P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=100)>  _
        Public Property MIZ4P() As Integer
            Get
                Return Me.MIZ4PField
            End Get
            Set
                If (Me.MIZ4PField.Equals(value) <> true) Then
                    Me.MIZ4PField = value
                    Me.RaisePropertyChanged("MIZ4P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=101)>  _
        Public Property MIZ5P() As Integer
            Get
                Return Me.MIZ5PField
            End Get
            Set
                If (Me.MIZ5PField.Equals(value) <> true) Then
                    Me.MIZ5PField = value
                    Me.RaisePropertyChanged("MIZ5P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=102)>  _
        Public Property MIZ6P() As Integer
            Get
                Return Me.MIZ6PField
            End Get
            Set
                If (Me.MIZ6PField.Equals(value) <> true) Then
                    Me.MIZ6PField = value
                    Me.RaisePropertyChanged("MIZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DOZ1P, run 3: 85 + 18 = 103.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=103)>  _
        Public Property DOZ1P() As Integer
            Get
                Return Me.DOZ1PField
            End Get
            Set
                If (Me.DOZ1PField.Equals(value) <> true) Then
                    Me.DOZ1PField = value
                    Me.RaisePropertyChanged("DOZ1P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=104)>  _
        Public Property DOZ2P() As Integer
            Get
                Return Me.DOZ2PField
            End Get
            Set
                If (Me.DOZ2PField.Equals(value) <> true) Then
                    Me.DOZ2PField = value
                    Me.RaisePropertyChanged("DOZ2P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=105)>  _
        Public Property DOZ3P() As Integer
            Get
                Return Me.DOZ3PField
            End Get
            Set
                If (Me.DOZ3PField.Equals(value) <> true) Then
                    Me.DOZ3PField = value
                    Me.RaisePropertyChanged("DOZ3P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=106)>  _
        Public Property DOZ4P() As Integer
            Get
                Return Me.DOZ4PField
            End Get
            Set
                If (Me.DOZ4PField.Equals(value) <> true) Then
                    Me.DOZ4PField = value
                    Me.RaisePropertyChanged("DOZ4P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=107)>  _
        Public Property DOZ5P() As Integer
            Get
                Return Me.DOZ5PField
            End Get
            Set
                If (Me.DOZ5PField.Equals(value) <> true) Then
                    Me.DOZ5PField = value
                    Me.RaisePropertyChanged("DOZ5P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=108)>  _
        Public Property DOZ6P() As Integer
            Get
                Return Me.DOZ6PField
            End Get
            Set
                If (Me.DOZ6PField.Equals(value) <> true) Then
                    Me.DOZ6PField = value
                    Me.RaisePropertyChanged("DOZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FRZ1P, run 4: 85 + 24 = 109.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=109)>  _
        Public Property FRZ1P() As Integer
            Get
                Return Me.FRZ1PField
            End Get
            Set
                If (Me.FRZ1PField.Equals(value) <> true) Then
                    Me.FRZ1PField = value
                    Me.RaisePropertyChanged("FRZ1P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=110)>  _
        Public Property FRZ2P() As Integer
            Get
                Return Me.FRZ2PField
            End Get
            Set
                If (Me.FRZ2PField.Equals(value) <> true) Then
                    Me.FRZ2PField = value
                    Me.RaisePropertyChanged("FRZ2P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=111)>  _
        Public Property FRZ3P() As Integer
            Get
                Return Me.FRZ3PField
            End Get
            Set
                If (Me.FRZ3PField.Equals(value) <> true) Then
                    Me.FRZ3PField = value
                    Me.RaisePropertyChanged("FRZ3P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=112)>  _
        Public Property FRZ4P() As Integer
            Get
                Return Me.FRZ4PField
            End Get
            Set
                If (Me.FRZ4PField.Equals(value) <> true) Then
                    Me.FRZ4PField = value
                    Me.RaisePropertyChanged("FRZ4P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=113)>  _
        Public Property FRZ5P() As Integer
            Get
                Return Me.FRZ5PField
            End Get
            Set
                If (Me.FRZ5PField.Equals(value) <> true) Then
                    Me.FRZ5PField = value
                    Me.RaisePropertyChanged("FRZ5P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=114)>  _
        Public Property FRZ6P() As Integer
            Get
                Return Me.FRZ6PField
            End Get
            Set
                If (Me.FRZ6PField.Equals(value) <> true) Then
                    Me.FRZ6PField = value
                    Me.RaisePropertyChanged("FRZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SZ1P, run 5: 85 + 30 = 115.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=115)>  _
        Public Property SZ1P() As Integer
            Get
                Return Me.SZ1PField
            End Get
            Set
                If (Me.SZ1PField.Equals(value) <> true) Then
                    Me.SZ1PField = value
                    Me.RaisePropertyChanged("SZ1P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=116)>  _
        Public Property SZ2P() As Integer
            Get
                Return Me.SZ2PField
            End Get
            Set
                If (Me.SZ2PField.Equals(value) <> true) Then
                    Me.SZ2PField = value
                    Me.RaisePropertyChanged("SZ2P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=117)>  _
        Public Property SZ3P() As Integer
            Get
                Return Me.SZ3PField
            End Get
            Set
                If (Me.SZ3PField.Equals(value) <> true) Then
                    Me.SZ3PField = value
                    Me.RaisePropertyChanged("SZ3P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=118)>  _
        Public Property SZ4P() As Integer
            Get
                Return Me.SZ4PField
            End Get
            Set
                If (Me.SZ4PField.Equals(value) <> true) Then
                    Me.SZ4PField = value
                    Me.RaisePropertyChanged("SZ4P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=119)>  _
        Public Property SZ5P() As Integer
            Get
                Return Me.SZ5PField
            End Get
            Set
                If (Me.SZ5PField.Equals(value) <> true) Then
                    Me.SZ5PField = value
                    Me.RaisePropertyChanged("SZ5P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=120)>  _
        Public Property SZ6P() As Integer
            Get
                Return Me.SZ6PField
            End Get
            Set
                If (Me.SZ6PField.Equals(value) <> true) Then
                    Me.SZ6PField = value
                    Me.RaisePropertyChanged("SZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SFZ1P, run 6: 85 + 36 = 121. The last slot, SFZ6P, ends at 126, so the 42 P members fill
        ''' 85 to 126.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=121)>  _
        Public Property SFZ1P() As Integer
            Get
                Return Me.SFZ1PField
            End Get
            Set
                If (Me.SFZ1PField.Equals(value) <> true) Then
                    Me.SFZ1PField = value
                    Me.RaisePropertyChanged("SFZ1P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=122)>  _
        Public Property SFZ2P() As Integer
            Get
                Return Me.SFZ2PField
            End Get
            Set
                If (Me.SFZ2PField.Equals(value) <> true) Then
                    Me.SFZ2PField = value
                    Me.RaisePropertyChanged("SFZ2P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=123)>  _
        Public Property SFZ3P() As Integer
            Get
                Return Me.SFZ3PField
            End Get
            Set
                If (Me.SFZ3PField.Equals(value) <> true) Then
                    Me.SFZ3PField = value
                    Me.RaisePropertyChanged("SFZ3P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=124)>  _
        Public Property SFZ4P() As Integer
            Get
                Return Me.SFZ4PField
            End Get
            Set
                If (Me.SFZ4PField.Equals(value) <> true) Then
                    Me.SFZ4PField = value
                    Me.RaisePropertyChanged("SFZ4P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=125)>  _
        Public Property SFZ5P() As Integer
            Get
                Return Me.SFZ5PField
            End Get
            Set
                If (Me.SFZ5PField.Equals(value) <> true) Then
                    Me.SFZ5PField = value
                    Me.RaisePropertyChanged("SFZ5P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=126)>  _
        Public Property SFZ6P() As Integer
            Get
                Return Me.SFZ6PField
            End Get
            Set
                ' Same value test as the other Integer setters. Since the field defaults to 0, a
                ' first assignment of 0 on a new instance raises nothing.
                If (Me.SFZ6PField.Equals(value) <> true) Then
                    Me.SFZ6PField = value
                    Me.RaisePropertyChanged("SFZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Start of the Mo block. Each of the seven blocks takes five consecutive Orders: Tag = 127
        ''' + 5 × block, then Beg, End, Pau and Std at +1 to +4, with blocks Mo, Di, Mi, Do, Fr, Sa,
        ''' So numbered 0 to 6. For Mo that gives 127 to 131, and for So (block 6) 157 to 161.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=127)>  _
        Public Property MoTag() As String
            Get
                Return Me.MoTagField
            End Get
            Set
                ' Reference comparison as for the slot strings: reassigning the same instance is
                ' ignored, and assigning Nothing drops the element from the next serialized
                ' output.
                If (Object.ReferenceEquals(Me.MoTagField, value) <> true) Then
                    Me.MoTagField = value
                    Me.RaisePropertyChanged("MoTag")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MoBeg, Order 128 (block 0, +1).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=128)>  _
        Public Property MoBeg() As String
            Get
                Return Me.MoBegField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MoBegField, value) <> true) Then
                    Me.MoBegField = value
                    Me.RaisePropertyChanged("MoBeg")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MoEnd, Order 129 (block 0, +2).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=129)>  _
        Public Property MoEnd() As String
            Get
                Return Me.MoEndField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MoEndField, value) <> true) Then
                    Me.MoEndField = value
                    Me.RaisePropertyChanged("MoEnd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MoPau, Order 130 (block 0, +3). Though the other block members are optional strings, the
        ''' block's Std that follows is required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=130)>  _
        Public Property MoPau() As String
            Get
                Return Me.MoPauField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MoPauField, value) <> true) Then
                    Me.MoPauField = value
                    Me.RaisePropertyChanged("MoPau")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Double at Order 131. A record lacking it fails to deserialize, and 0.0 is still
        ''' written because EmitDefaultValue keeps its default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=131)>  _
        Public Property MoStd() As Double
            Get
                Return Me.MoStdField
            End Get
            Set
                ' Double.Equals has two quirks that this check inherits. NaN equals NaN here, so
                ' assigning NaN twice raises the event only once. 0.0 and −0.0 also compare equal,
                ' so assigning −0.0 over a stored 0.0 leaves the field at 0.0 and raises nothing.
                If (Me.MoStdField.Equals(value) <> true) Then
                    Me.MoStdField = value
                    Me.RaisePropertyChanged("MoStd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Di block, block 1: Orders 132 to 136.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=132)>  _
        Public Property DiTag() As String
            Get
                Return Me.DiTagField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DiTagField, value) <> true) Then
                    Me.DiTagField = value
                    Me.RaisePropertyChanged("DiTag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=133)>  _
        Public Property DiBeg() As String
            Get
                Return Me.DiBegField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DiBegField, value) <> true) Then
                    Me.DiBegField = value
                    Me.RaisePropertyChanged("DiBeg")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=134)>  _
        Public Property DiEnd() As String
            Get
                Return Me.DiEndField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DiEndField, value) <> true) Then
                    Me.DiEndField = value
                    Me.RaisePropertyChanged("DiEnd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=135)>  _
        Public Property DiPau() As String
            Get
                Return Me.DiPauField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DiPauField, value) <> true) Then
                    Me.DiPauField = value
                    Me.RaisePropertyChanged("DiPau")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DiStd at Order 136 (block 1, +4), required like every Std member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=136)>  _
        Public Property DiStd() As Double
            Get
                Return Me.DiStdField
            End Get
            Set
                If (Me.DiStdField.Equals(value) <> true) Then
                    Me.DiStdField = value
                    Me.RaisePropertyChanged("DiStd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Mi block, block 2: Orders 137 to 141.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=137)>  _
        Public Property MiTag() As String
            Get
                Return Me.MiTagField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MiTagField, value) <> true) Then
                    Me.MiTagField = value
                    Me.RaisePropertyChanged("MiTag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=138)>  _
        Public Property MiBeg() As String
            Get
                Return Me.MiBegField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MiBegField, value) <> true) Then
                    Me.MiBegField = value
                    Me.RaisePropertyChanged("MiBeg")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=139)>  _
        Public Property MiEnd() As String
            Get
                Return Me.MiEndField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MiEndField, value) <> true) Then
                    Me.MiEndField = value
                    Me.RaisePropertyChanged("MiEnd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=140)>  _
        Public Property MiPau() As String
            Get
                Return Me.MiPauField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MiPauField, value) <> true) Then
                    Me.MiPauField = value
                    Me.RaisePropertyChanged("MiPau")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=141)>  _
        Public Property MiStd() As Double
            Get
                Return Me.MiStdField
            End Get
            Set
                If (Me.MiStdField.Equals(value) <> true) Then
                    Me.MiStdField = value
                    Me.RaisePropertyChanged("MiStd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Do block, block 3: Orders 142 to 146.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=142)>  _
        Public Property DoTag() As String
            Get
                Return Me.DoTagField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DoTagField, value) <> true) Then
                    Me.DoTagField = value
                    Me.RaisePropertyChanged("DoTag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=143)>  _
        Public Property DoBeg() As String
            Get
                Return Me.DoBegField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DoBegField, value) <> true) Then
                    Me.DoBegField = value
                    Me.RaisePropertyChanged("DoBeg")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=144)>  _
        Public Property DoEnd() As String
            Get
                Return Me.DoEndField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DoEndField, value) <> true) Then
                    Me.DoEndField = value
                    Me.RaisePropertyChanged("DoEnd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=145)>  _
        Public Property DoPau() As String
            Get
                Return Me.DoPauField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DoPauField, value) <> true) Then
                    Me.DoPauField = value
                    Me.RaisePropertyChanged("DoPau")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=146)>  _
        Public Property DoStd() As Double
            Get
                Return Me.DoStdField
            End Get
            Set
                If (Me.DoStdField.Equals(value) <> true) Then
                    Me.DoStdField = value
                    Me.RaisePropertyChanged("DoStd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Fr block, block 4: Orders 147 to 151.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=147)>  _
        Public Property FrTag() As String
            Get
                Return Me.FrTagField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FrTagField, value) <> true) Then
                    Me.FrTagField = value
                    Me.RaisePropertyChanged("FrTag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=148)>  _
        Public Property FrBeg() As String
            Get
                Return Me.FrBegField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FrBegField, value) <> true) Then
                    Me.FrBegField = value
                    Me.RaisePropertyChanged("FrBeg")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=149)>  _
        Public Property FrEnd() As String
            Get
                Return Me.FrEndField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FrEndField, value) <> true) Then
                    Me.FrEndField = value
                    Me.RaisePropertyChanged("FrEnd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=150)>  _
        Public Property FrPau() As String
            Get
                Return Me.FrPauField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FrPauField, value) <> true) Then
                    Me.FrPauField = value
                    Me.RaisePropertyChanged("FrPau")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=151)>  _
        Public Property FrStd() As Double
            Get
                Return Me.FrStdField
            End Get
            Set
                If (Me.FrStdField.Equals(value) <> true) Then
                    Me.FrStdField = value
                    Me.RaisePropertyChanged("FrStd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Sa block, block 5: Orders 152 to 156.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=152)>  _
        Public Property SaTag() As String
            Get
                Return Me.SaTagField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SaTagField, value) <> true) Then
                    Me.SaTagField = value
                    Me.RaisePropertyChanged("SaTag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=153)>  _
        Public Property SaBeg() As String
            Get
                Return Me.SaBegField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SaBegField, value) <> true) Then
                    Me.SaBegField = value
                    Me.RaisePropertyChanged("SaBeg")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=154)>  _
        Public Property SaEnd() As String
            Get
                Return Me.SaEndField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SaEndField, value) <> true) Then
                    Me.SaEndField = value
                    Me.RaisePropertyChanged("SaEnd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=155)>  _
        Public Property SaPau() As String
            Get
                Return Me.SaPauField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SaPauField, value) <> true) Then
                    Me.SaPauField = value
                    Me.RaisePropertyChanged("SaPau")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=156)>  _
        Public Property SaStd() As Double
            Get
                Return Me.SaStdField
            End Get
            Set
                If (Me.SaStdField.Equals(value) <> true) Then
                    Me.SaStdField = value
                    Me.RaisePropertyChanged("SaStd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' So block, block 6: Orders 157 to 161.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=157)>  _
        Public Property SoTag() As String
            Get
                Return Me.SoTagField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SoTagField, value) <> true) Then
                    Me.SoTagField = value
                    Me.RaisePropertyChanged("SoTag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=158)>  _
        Public Property SoBeg() As String
            Get
                Return Me.SoBegField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SoBegField, value) <> true) Then
                    Me.SoBegField = value
                    Me.RaisePropertyChanged("SoBeg")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=159)>  _
        Public Property SoEnd() As String
            Get
                Return Me.SoEndField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SoEndField, value) <> true) Then
                    Me.SoEndField = value
                    Me.RaisePropertyChanged("SoEnd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=160)>  _
        Public Property SoPau() As String
            Get
                Return Me.SoPauField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SoPauField, value) <> true) Then
                    Me.SoPauField = value
                    Me.RaisePropertyChanged("SoPau")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SoStd at Order 161 is the last required member. From here on only the optional Name
        ''' remains.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=161)>  _
        Public Property SoStd() As Double
            Get
                Return Me.SoStdField
            End Get
            Set
                If (Me.SoStdField.Equals(value) <> true) Then
                    Me.SoStdField = value
                    Me.RaisePropertyChanged("SoStd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 162 makes Name the final element of the contract. With EmitDefaultValue false, a
        ''' record whose Name is Nothing ends with SoStd on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=162)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                ' Same reference rule as the other strings. Any change notification carries the
                ' name "Name", which is also the element name used on the wire.
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB generates a hidden backing delegate field named PropertyChangedEvent for this event,
        ''' which RaisePropertyChanged reads directly. It is Nothing while no handler is attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Single notification point for every setter except ExtensionData. It is Protected, so a
        ''' derived class can raise notifications for its own properties too. The name passed in
        ''' must match the public property name exactly, or listeners that filter by name ignore the
        ''' event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copies the delegate into a local first. If another thread removes the last handler
            ' after the null check, this call still uses the snapshot instead of a field that has
            ' become Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the snapshot is Nothing and the call is skipped, so setting
            ' properties on an instance nobody observes costs only the comparison and the store.
            If (Not (propertyChanged) Is Nothing) Then
                ' Invokes every attached handler in turn with this instance as sender. An
                ' exception thrown by a handler propagates out of the property setter, after the
                ' field has already been updated.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
